Namespace Mascotas
Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>The customer's history of notices (FillRecordGrid).</summary>
    Friend WithEvents gridHistorico As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' The window's layout, which the designer files do not hold: the controls that its code and
    ''' its event handlers use. Their texts are hidden, so they carry none.
    ''' </summary>
    Private Sub InitializeComponent()
        ImagenTitulo = New Button() : _assemblyLabel = New Label() : cmd_Salir = New Button()
        txtcodigo = New TextBox() : txtnombre = New TextBox() : cbEspecie = New TextBox() : cbRaza = New ComboBox() : cbSexo = New ComboBox()
        dpNacimiento = New DateTimePicker() : dpFechaAlta = New DateTimePicker() : txtPeso = New TextBox() : txtAlzada = New TextBox() : chkEstado = New CheckBox()
        txtColor = New TextBox() : txtTipoPelo = New TextBox() : txtIdentificacion = New TextBox() : Label27 = New Label()
        picFoto = New PictureBox() : picFoto_2 = New PictureBox() : picFoto_3 = New PictureBox() : picFoto_4 = New PictureBox() : picFoto_5 = New PictureBox() : picFoto_6 = New PictureBox() : _defaultPhotoBox = New PictureBox()
        TabControl1 = New TabControl() : tabAlergias = New TabPage() : tabEnfermedades = New TabPage() : tabNotas = New TabPage()
        txtAlergias = New TextBox() : txtEnfermedades = New TextBox() : txtNotas = New TextBox()
        gridHistorico = New DataGridView() : lblMensajeEliminar = New Label()
        cmdNuevo = New Button() : cmdEliminar = New Button() : cmdHistorico = New Button() : cmdAceptar = New Button() : cmdCancelar = New Button()

        Me.SuspendLayout()
        Dim poner = Sub(c As Control, nombre As String, x As Integer, y As Integer, ancho As Integer, alto As Integer)
                        c.Name = nombre
                        c.SetBounds(x, y, ancho, alto)
                        Me.Controls.Add(c)
                    End Sub
        poner(ImagenTitulo, "ImagenTitulo", 12, 12, 40, 40)
        poner(_assemblyLabel, "_assemblyLabel", 60, 24, 200, 20)
        _assemblyLabel.Visible = False
        poner(cmd_Salir, "cmd_Salir", 848, 12, 40, 40)

        poner(txtcodigo, "txtcodigo", 12, 70, 100, 22)
        poner(txtnombre, "txtnombre", 124, 70, 320, 22)
        poner(cbEspecie, "cbEspecie", 456, 70, 200, 22)
        poner(cbRaza, "cbRaza", 668, 70, 220, 22)
        poner(cbSexo, "cbSexo", 12, 106, 100, 22)
        poner(dpNacimiento, "dpNacimiento", 124, 106, 150, 22)
        poner(dpFechaAlta, "dpFechaAlta", 286, 106, 150, 22)
        poner(txtPeso, "txtPeso", 456, 106, 90, 22)
        poner(txtAlzada, "txtAlzada", 566, 106, 90, 22)
        poner(chkEstado, "chkEstado", 668, 106, 30, 22)
        poner(txtColor, "txtColor", 12, 142, 200, 22)
        poner(txtTipoPelo, "txtTipoPelo", 224, 142, 220, 22)
        poner(txtIdentificacion, "txtIdentificacion", 456, 142, 200, 22)
        poner(Label27, "Label27", 668, 142, 220, 22)

        For Each foto In {picFoto, picFoto_2, picFoto_3, picFoto_4, picFoto_5, picFoto_6, _defaultPhotoBox}
            foto.BorderStyle = BorderStyle.FixedSingle
            foto.SizeMode = PictureBoxSizeMode.Zoom
        Next
        poner(picFoto, "picFoto", 12, 180, 160, 160)
        poner(picFoto_2, "picFoto_2", 184, 180, 78, 78)
        poner(picFoto_3, "picFoto_3", 274, 180, 78, 78)
        poner(picFoto_4, "picFoto_4", 364, 180, 78, 78)
        poner(picFoto_5, "picFoto_5", 184, 262, 78, 78)
        poner(picFoto_6, "picFoto_6", 274, 262, 78, 78)
        poner(_defaultPhotoBox, "_defaultPhotoBox", 364, 262, 78, 78)
        _defaultPhotoBox.Visible = False

        poner(TabControl1, "TabControl1", 12, 352, 580, 170)
        For Each par In {(tabAlergias, txtAlergias, "Alergias"), (tabEnfermedades, txtEnfermedades, "Enfermedades"), (tabNotas, txtNotas, "Notas")}
            par.Item1.Name = "tab" & par.Item3
            par.Item2.Name = "txt" & par.Item3
            par.Item2.Multiline = True
            par.Item2.Dock = DockStyle.Fill
            par.Item1.Controls.Add(par.Item2)
            TabControl1.TabPages.Add(par.Item1)
        Next
        poner(gridHistorico, "gridHistorico", 604, 180, 284, 342)
        gridHistorico.ReadOnly = True

        poner(cmdNuevo, "cmdNuevo", 12, 540, 80, 40)
        poner(cmdEliminar, "cmdEliminar", 104, 540, 80, 40)
        poner(cmdHistorico, "cmdHistorico", 196, 540, 80, 40)
        poner(lblMensajeEliminar, "lblMensajeEliminar", 300, 550, 280, 20)
        lblMensajeEliminar.Visible = False
        poner(cmdAceptar, "cmdAceptar", 716, 540, 80, 40)
        poner(cmdCancelar, "cmdCancelar", 808, 540, 80, 40)

        Me.ClientSize = New Size(900, 592)
        Me.Name = "frm_Principal"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
    End Sub
End Class
End Namespace
