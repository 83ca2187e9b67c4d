namespace CodigoBarras
{
    /// <summary>A label of the sheet being printed; the label window holds one, and no code uses it yet.</summary>
    public class Etiqueta
    {
    }
}
