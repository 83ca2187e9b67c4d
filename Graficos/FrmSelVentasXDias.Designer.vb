<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelVentasXDias
    Inherits System.Windows.Forms.Form

End Class
