Namespace Mascotas
Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCliente_Email As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCliente_Movil As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCliente_Apellidos As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCliente_Nombre As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabAlergias As System.Windows.Forms.TabPage
    Friend WithEvents tabEnfermedades As System.Windows.Forms.TabPage
    Friend WithEvents tabNotas As System.Windows.Forms.TabPage
    Friend WithEvents txtIdentificacion As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtTipoPelo As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtColor As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cbRaza As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtAlzada As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPeso As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdFotoSig As System.Windows.Forms.Button
    Friend WithEvents cmdFotoAnt As System.Windows.Forms.Button
    Friend WithEvents txtAlergias As System.Windows.Forms.TextBox
    Friend WithEvents txtEnfermedades As System.Windows.Forms.TextBox
    Friend WithEvents txtNotas As System.Windows.Forms.TextBox
    Friend WithEvents picFoto_6 As System.Windows.Forms.PictureBox
    Friend WithEvents picFoto_3 As System.Windows.Forms.PictureBox
    Friend WithEvents picFoto_5 As System.Windows.Forms.PictureBox
    Friend WithEvents picFoto_2 As System.Windows.Forms.PictureBox
    Friend WithEvents picFoto_4 As System.Windows.Forms.PictureBox
    Friend WithEvents _defaultPhotoBox As System.Windows.Forms.PictureBox
    Friend WithEvents lblAlergias As System.Windows.Forms.Label
    Friend WithEvents lblEnfermedades As System.Windows.Forms.Label
    Friend WithEvents lblNotas As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkEstado As System.Windows.Forms.CheckBox
    Friend WithEvents cmdHistorico As System.Windows.Forms.Button
    Friend WithEvents PanelTactilFotos As PanelTactil.PanelTactil
End Class
End Namespace
