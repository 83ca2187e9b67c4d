<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSeleccion
    Inherits System.Windows.Forms.Form

End Class
