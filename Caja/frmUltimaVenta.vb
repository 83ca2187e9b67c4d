''' <summary>The last-sale window that the till keeps a reference to; the till shows the last sale in its own panel.</summary>
Public Class frmUltimaVenta
    Inherits System.Windows.Forms.Form
End Class
