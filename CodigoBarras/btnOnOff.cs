namespace CodigoBarras
{
    /// <summary>The on/off switch of the label design window (one per field to print).</summary>
    public class btnOnOff : System.Windows.Forms.CheckBox
    {
        public btnOnOff()
        {
            this.Appearance = System.Windows.Forms.Appearance.Button;
        }
    }
}
