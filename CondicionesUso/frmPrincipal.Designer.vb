<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents frHijo As Panel
    Friend WithEvents fr_SeparacionH1 As Panel
    Friend WithEvents lblTitulo As Label
    Friend WithEvents Bandera As PictureBox
    Friend WithEvents fr_botones As Panel
    Friend WithEvents cmd_Salir As Button
    Friend WithEvents ImagenTitulo As Button
    Friend WithEvents fr_cabecera As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label28 As Label
End Class
