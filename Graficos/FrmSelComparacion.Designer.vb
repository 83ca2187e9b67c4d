<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelComparacion
    Inherits System.Windows.Forms.Form

End Class
