<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeleccionEmpleados
    Inherits System.Windows.Forms.Form

End Class
