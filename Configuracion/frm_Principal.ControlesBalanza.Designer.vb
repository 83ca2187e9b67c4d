Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkActivarFiltroTerminal As System.Windows.Forms.CheckBox
    Friend WithEvents cmdAyudaHtml As System.Windows.Forms.Button
    Friend WithEvents chkBloqueoSinStock As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cmdAceptarSqlServer As System.Windows.Forms.Button
    Friend WithEvents lblServidorSqlServer As System.Windows.Forms.Label
    Friend WithEvents chkSqlServer As System.Windows.Forms.CheckBox
    Friend WithEvents txtServidorSqlServer As System.Windows.Forms.TextBox
    Friend WithEvents chkDobleNumeracion As System.Windows.Forms.CheckBox
    Friend WithEvents cmdEtiqueta As System.Windows.Forms.Button
    Friend WithEvents txtBoletaInicial As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtUltBoleta As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents PicGrati As System.Windows.Forms.PictureBox
    Friend WithEvents fr_balanza As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents bt_salir_balanza As System.Windows.Forms.Button
    Friend WithEvents chkBalanza As System.Windows.Forms.CheckBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents check_code128 As System.Windows.Forms.CheckBox
    Friend WithEvents check_ean13 As System.Windows.Forms.CheckBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cb_balanza As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents bt_cerrar As System.Windows.Forms.Button
    Friend WithEvents ChkPedirEmpleado As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txt_color1 As System.Windows.Forms.TextBox
    Friend WithEvents Lb_color1 As System.Windows.Forms.Label
    Friend WithEvents txt_color2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_color8 As System.Windows.Forms.TextBox
    Friend WithEvents txt_color6 As System.Windows.Forms.TextBox
    Friend WithEvents txt_color4 As System.Windows.Forms.TextBox
    Friend WithEvents txt_color7 As System.Windows.Forms.TextBox
    Friend WithEvents txt_color5 As System.Windows.Forms.TextBox
    Friend WithEvents txt_color3 As System.Windows.Forms.TextBox
    Friend WithEvents Lb_color7 As System.Windows.Forms.Label
End Class
