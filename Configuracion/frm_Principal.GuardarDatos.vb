' Handles the events of the settings form: it opens the help, regional and backup forms, recolours
' text boxes on focus, switches between two option panels, shows hover help, filters digit-only
' keys and lets the user pick a logo. Field, check and option changes call ModoCambios only when
' both _isEditing and _changesAllowed are true, which shows the fm_boton frame. Accept runs
' guardar_datos, which sends each group of values through GuardarFila, one adapter per query on
' the shared _connection. ShowSettingsPanel runs only when the business-data write reports rows;
' Cancel hides the frame and calls MostrarConfiguracion without saving.
Imports Configuracion.Cls_Variables_Globales
Imports Utilidades.Cls_Cadenas
Imports System.Data.OleDb
Imports App


Partial Public Class frm_Principal

    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Both help buttons share this handler, and both paths are passed to _resizer.AbrirAyuda.
    ''' </summary>
    Private Sub OnHelpClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Ayuda.Click, cmdAyudaHtml.Click
        Dim Archivo As String = ""
        If _nombreBD = Gestion_Tipo_Archivo.PDF Then Archivo = Gestion_Archivo_Ayuda_Pdf
        ' The help file name is the title text lowercased, with the Principal action text removed,
        ' between the PDF directory and the PDF extension. Archivo stays empty unless the database
        ' name equals the PDF file type.
        _resizer.AbrirAyuda(Archivo, Application.StartupPath & Gestion_Directorio_Pdf & LCase(Replace(Me.lblTitulo.Text, Gestion_Acciones_Formularios.Principal, "")) & Gestion_Ext_Pdf)
    End Sub

    Private Sub OnOpenRegionalClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bandera.Click
        ' The regional form is obtained through Instance with the same connection, paths and
        ' resizer this form holds, and shown modelessly, so this form stays usable;
        ' cmdConfRegional does the same.
        Dim frmRegional As ConfRegional.frm_Principal = ConfRegional.frm_Principal.Instance(_connection, _dataPath, _dataSource, _resizer, _configPath)
        frmRegional.Show()
    End Sub
    Private Sub ApplyFocusColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtnombre.GotFocus, txtNumFacInicial.GotFocus, txtNumCopias.GotFocus, txtEmail.GotFocus, txtDireccion.GotFocus, txtCP.GotFocus, txtCIF.GotFocus, txtBoletaInicial.GotFocus, txtPoblacion.GotFocus, txtProvincia.GotFocus, txtTelefono.GotFocus
        ' sender is typed Object, so BackColor is set late-bound; the LostFocus handler below
        ' restores the normal text box colour for the same eleven boxes.
        sender.BackColor = _colorer.ObtenerColor_Foco
    End Sub

    Private Sub ApplyTextBoxColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtnombre.LostFocus, txtNumFacInicial.LostFocus, txtNumCopias.LostFocus, txtEmail.LostFocus, txtDireccion.LostFocus, txtCP.LostFocus, txtCIF.LostFocus, txtBoletaInicial.LostFocus, txtPoblacion.LostFocus, txtProvincia.LostFocus, txtTelefono.LostFocus
        sender.BackColor = _colorer.ObtenercolorTextBox
    End Sub


    Private Sub OnEditStateCheck(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtnombre.TextChanged, txtNumFacInicial.TextChanged, txtEmail.TextChanged, txtDireccion.TextChanged, txtCP.TextChanged, txtCIF.TextChanged, txtBoletaInicial.TextChanged, txtUltimoNum.TextChanged, txtPoblacion.TextChanged, txtProvincia.TextChanged, txtTelefono.TextChanged, txtUltBoleta.TextChanged
        ' Both flags must be true; with either one false a text change leaves fm_boton as it is.
        ' Every change handler in this file uses the same guard.
        If _isEditing Then If _changesAllowed Then Me.ModoCambios()

    End Sub
    ''' <summary>
    ''' Places fm_boton at the Boton_abajo height, aligned with the left edge of cmdCopiaSeguridad,
    ''' then shows it; repeated calls only set the same position again.
    ''' </summary>
    Public Sub ModoCambios()

        fm_boton.Top = Boton_abajo
        fm_boton.Left = cmdCopiaSeguridad.Left
        fm_boton.Visible = True
    End Sub

    Private Sub OnShowSettingsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ShowSettingsPanel()
    End Sub

    ''' <summary>
    ''' Shared by Cancel and by a successful save; the frame is hidden before MostrarConfiguracion
    ''' is called.
    ''' </summary>
    Private Sub ShowSettingsPanel()
        fm_boton.Visible = False
        Call MostrarConfiguracion()
    End Sub

    Private Sub OnSaveClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' When guardar_datos returns False the frame stays visible, so the user can try again;
        ' OleDb exceptions are not caught here and leave this handler.
        If guardar_datos() Then
            ShowSettingsPanel()
        End If
    End Sub

    ''' <summary>
    ''' Saves the business data and the options on screen through the queries that
    ''' MostrarConfiguracion reads them with, each value into the column it is read from (a
    ''' missing row is added). Returns whether the business data were written.
    ''' </summary>
    Private Function guardar_datos() As Boolean
        ' si and no are the two strings stored in the yes/no columns below; the other check boxes
        ' are stored as Booleans.
        Dim si As String = StringDecoder.GetString(16414), no As String = StringDecoder.GetString(20038)
        ' Appending "" turns an unset Tag into an empty string; a file under the startup folder
        ' plus the decoded subfolder is stored without that prefix, while a file elsewhere keeps
        ' its full path.
        Dim logo As String = Replace(CStr(piclogo.Tag) & "", Application.StartupPath & StringDecoder.GetString(16978), "")
        ' Sixteen column, value pairs go into one row, and only this call's count decides the
        ' result. Text such as txtNumCopias.Text is converted to the column's type on assignment,
        ' and a value that cannot be converted throws.
        Dim escritas As Integer = GuardarFila(StringDecoder.GetString(16827), StringDecoder.GetString(16228), txtnombre.Text, StringDecoder.GetString(16872), txtDireccion.Text,
            StringDecoder.GetString(16891), txtPoblacion.Text, StringDecoder.GetString(16910), txtProvincia.Text, StringDecoder.GetString(16929), txtCP.Text,
            StringDecoder.GetString(16934), txtCIF.Text, StringDecoder.GetString(16941), txtTelefono.Text, StringDecoder.GetString(16958), txtEmail.Text,
            StringDecoder.GetString(16969), logo, StringDecoder.GetString(16993), txtNumCopias.Text, StringDecoder.GetString(17029), optFacturas.Checked,
            StringDecoder.GetString(17046), optAlbaran.Checked, StringDecoder.GetString(17061), optIncluido.Checked, StringDecoder.GetString(17068), chkContraseñas.Checked,
            StringDecoder.GetString(17099), chkEspDinDep.Checked, StringDecoder.GetString(17116), chkPrivacidad.Checked)
        ' The query text embeds _dataPath and _dataSource, so this option is read from and written
        ' to the source those fields name; the returned count is ignored.
        GuardarFila(StringDecoder.GetString(17137) & _dataPath & _dataSource & StringDecoder.GetString(6007), StringDecoder.GetString(17248), chkAnimaciones.Checked)
        ' Both counters use the same decoded column name but different queries; their counts, like
        ' those below, do not affect the result.
        GuardarFila(StringDecoder.GetString(17619), StringDecoder.GetString(17736), txtNumFacInicial.Text)
        GuardarFila(StringDecoder.GetString(17747), StringDecoder.GetString(17736), txtBoletaInicial.Text)
        ' IIf picks si or no; IIf evaluates both branches, which is harmless here because both are
        ' plain strings.
        GuardarFila(StringDecoder.GetString(17992), StringDecoder.GetString(12557), IIf(chkCajaDiaria.Checked, si, no))
        GuardarFila(StringDecoder.GetString(18438), StringDecoder.GetString(12557), IIf(chkBloqueoSinStock.Checked, si, no))
        Return escritas > 0
    End Function

    ''' <summary>
    ''' Writes the pairs column, value into the first row that the query reads, or into a new row
    ''' when it reads none. Returns the rows written.
    ''' </summary>
    Private Function GuardarFila(consulta As String, ParamArray camposYValores() As Object) As Integer
        ' OleDbCommandBuilder derives the INSERT and UPDATE commands from the select, which needs
        ' a single-table query with a primary key for updates; both objects are disposed when the
        ' block ends.
        Using adaptador As New OleDbDataAdapter(consulta, _connection), constructor As New OleDbCommandBuilder(adaptador)
            Dim tabla As New DataTable()
            adaptador.Fill(tabla)
            ' An empty result gives a new detached row, which is added below so that Update sends
            ' an INSERT and returns 1; otherwise only the first row is changed and any further
            ' rows are left untouched.
            Dim fila As DataRow = If(tabla.Rows.Count > 0, tabla.Rows(0), tabla.NewRow())
            ' Walks the arguments in steps of two: with 32 arguments, i runs 0, 2 … 30; with an
            ' odd count such as 5, index 4 is never read.
            For i As Integer = 0 To camposYValores.Length - 2 Step 2
                fila(CStr(camposYValores(i))) = camposYValores(i + 1)
            Next
            If fila.RowState = DataRowState.Detached Then tabla.Rows.Add(fila)
            ' Update returns the number of rows it wrote.
            Return adaptador.Update(tabla)
        End Using
    End Function

    ''' <summary>
    ''' Each panel has two buttons, and exactly one of fr_Otros and fr_Generales stays visible.
    ''' </summary>
    Private Sub ShowOtherPanel(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Otros.Click, Button1.Click
        fr_Otros.Visible = True
        fr_Generales.Visible = False
    End Sub

    Private Sub ShowGeneralPanel(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Generales.Click, Button2.Click
        fr_Otros.Visible = False
        fr_Generales.Visible = True
    End Sub




    Private Sub ShowHelpForControl1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdImpresoras.MouseMove
        ' The text is set on every mouse move and stays after the pointer leaves the button; the
        ' handlers below do the same for their own buttons.
        txtHelp.Text = hlp_Impresoras
    End Sub
    Private Sub ShowHelpForControl2(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdIncidencias.MouseMove
        txtHelp.Text = hlp_Incidencias
    End Sub
    Private Sub ShowHelpForControl3(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdPermisos.MouseMove
        txtHelp.Text = hlp_Permisos
    End Sub

    Private Sub ShowHelpForControl4(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdPWDireccion.MouseMove
        txtHelp.Text = hlp_Empresa
    End Sub

    Private Sub ShowHelpForControl5(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdTicket.MouseMove
        txtHelp.Text = hlp_Ticket
    End Sub

    Private Sub ShowHelpForControl6(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdConfCajetin.MouseMove
        txtHelp.Text = hlp_Confcajetin
    End Sub

    Private Sub ShowHelpForControl7(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdIdiomas.MouseMove
        txtHelp.Text = hlp_Idiomas
    End Sub

    Private Sub ShowHelpForControl8(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdContratro.MouseMove
        txtHelp.Text = hlp_Contrato
    End Sub

    Private Sub ShowHelpForControl9(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdConfigVisor.MouseMove
        txtHelp.Text = hlp_ConfigVisor
    End Sub

    Private Sub OnNumericKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumFacInicial.KeyPress, txtNumCopias.KeyPress
        Dim comprobaciones As New Utilidades.Comprobaciones
        ' The typed character is replaced by whatever textoSoloNumeros returns; only these two
        ' boxes are filtered, not txtBoletaInicial.
        e.KeyChar = comprobaciones.textoSoloNumeros(e.KeyChar)
    End Sub

    Private Sub OnBrowseLogoClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles piclogo.Click, cmdImgDefecto.Click
        Call BrowseLogo()
    End Sub
    Private Sub BrowseLogo()
        Dim OpenFD As New OpenFileDialog  'defino apertura fichero
        OpenFD.Title = "Seleccionar Logotipo"
        OpenFD.InitialDirectory = Application.StartupPath & Gestion_Directorio_imagenes
        OpenFD.Filter = Gestion_Filtro_Busqueda_Imagenes
        OpenFD.FilterIndex = Busqueda_Imagenes 'filtro por defecto
        'permite al usaurio restaurar el directorio para que este corresponda con la ruta de partida
        OpenFD.RestoreDirectory = True

        If OpenFD.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim nombreImagen As String = OpenFD.FileName 'nombre imagen
            ' A name no longer than Busqueda_Imagenes_defecto characters is ignored, leaving the
            ' logo and Tag unchanged.
            If nombreImagen.Length > Busqueda_Imagenes_defecto Then
                ' Tag keeps the full path, which guardar_datos shortens before saving; Load throws
                ' if the file is not a readable image.
                Me.piclogo.Tag = nombreImagen
                Me.piclogo.Load(nombreImagen)
                ' Choosing a new logo counts as a change, under the same two flags as the text
                ' boxes.
                If _isEditing Then If _changesAllowed Then Me.ModoCambios()
            End If

        End If

    End Sub

    Private Sub OnEditFieldChanged1(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAnimaciones.CheckedChanged
        ' Check box and option changes follow the same rule; chkCajaDiaria has no handler here, so
        ' changing it alone does not show the frame.
        If _isEditing Then If _changesAllowed Then Me.ModoCambios()
    End Sub


    Private Sub OnEditFieldChanged2(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIncluido.CheckedChanged
        If _isEditing Then If _changesAllowed Then Me.ModoCambios()
    End Sub

    Private Sub OnEditFieldChanged3(ByVal sender As Object, ByVal e As System.EventArgs) Handles optNoIncluido.CheckedChanged
        If _isEditing Then If _changesAllowed Then Me.ModoCambios()
    End Sub

    Private Sub OnEditFieldChanged4(ByVal sender As Object, ByVal e As System.EventArgs) Handles optTickets.CheckedChanged
        If _isEditing Then If _changesAllowed Then Me.ModoCambios()
    End Sub

    Private Sub OnEditFieldChanged5(ByVal sender As Object, ByVal e As System.EventArgs) Handles optFacturas.CheckedChanged
        If _isEditing Then If _changesAllowed Then Me.ModoCambios()
    End Sub

    Private Sub OnEditFieldChanged6(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAlbaran.CheckedChanged
        If _isEditing Then If _changesAllowed Then Me.ModoCambios()
    End Sub

    Private Sub OnEditFieldChanged7(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVariosPrecios.CheckedChanged, chkBloqueoSinStock.CheckedChanged, chkContraseñas.CheckedChanged, chkEspDinDep.CheckedChanged, chkPrivacidad.CheckedChanged
        If _isEditing Then If _changesAllowed Then Me.ModoCambios()
    End Sub


    Private Sub OnOpenRegionalFromMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfRegional.Click
        Dim frmRegional As ConfRegional.frm_Principal = ConfRegional.frm_Principal.Instance(_connection, _dataPath, _dataSource, _resizer, _configPath)
        frmRegional.Show()
    End Sub

    Private Sub OnOpenBackupClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopiaSeguridad.Click
        ' The backup form gets the same connection and paths, is shown modally and disposed once
        ' it closes.
        Dim frmCopia As New CopiaSeguridad.frm_copiaSeguridad(_connection, _dataPath, _dataSource, _resizer, _configPath)
        Dim resultado As DialogResult = frmCopia.ShowDialog()
        frmCopia.Dispose()
        ' An OK result from the backup form also closes this form with DialogResult.OK; any other
        ' result leaves it open.
        If resultado = DialogResult.OK Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub


End Class
