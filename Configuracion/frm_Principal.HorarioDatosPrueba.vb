' Manages part of the main form's settings: a date range read from and written to the database,
' two settings dialogs, a panel for removing demo data, the logo reset and a terminal-filter flag.
' Every database call goes through _dbConnection, and the date statements also use _dataPath and
' _dataSource. The Shown handler fills the two date boxes before the user can edit them. The
' accept handler writes those boxes back. The demo-data panel is opened, confirmed or cancelled by
' toggling the same set of controls.
Imports System.Data.OleDb
Imports App

Partial Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only the first row of the query. Each box first gets a default text and keeps it
    ''' unless its column's text is longer than the IntConstants limit. A DBNull column converts to
    ''' an empty string. Both columns are formatted with the same format string.
    ''' </summary>
    Private Sub LoadDateRange()
        Dim sql As String = StringDecoder.GetString(24828) & _dataPath & _dataSource & StringDecoder.GetString(6007)
        Using reader As OleDbDataReader = _dbConnection.ConsultaBD(sql)
        If reader.Read() Then
            txtDesde.Text = StringDecoder.GetString(24968)
            If reader(StringDecoder.GetString(24979)).ToString().Length > IntConstants.GetValue(8152) Then txtDesde.Text = Format(reader(StringDecoder.GetString(24979)), StringDecoder.GetString(25004))
            txtHasta.Text = StringDecoder.GetString(25015)
            If reader(StringDecoder.GetString(25026)).ToString().Length > IntConstants.GetValue(8156) Then txtHasta.Text = Format(reader(StringDecoder.GetString(25026)), StringDecoder.GetString(25004))
        Else
            txtDesde.Text = StringDecoder.GetString(24968)
            txtHasta.Text = StringDecoder.GetString(25015)
        End If
        End Using
    End Sub

    ''' <summary>
    ''' Builds the update statement by concatenating the array in index order, with the two box
    ''' texts placed between fixed fragments. The statement then ends with the data path, the data
    ''' source and the same closing fragment the load query uses.
    ''' </summary>
    Private Sub SaveOpeningHours(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptarHorario.Click
        Dim db As Utilidades.ConexionBD = _dbConnection
        Dim parts As String() = StringArrayFactory.Create(IntConstants.GetValue(8160))
        parts(IntConstants.GetValue(8164)) = StringDecoder.GetString(25047)
        ' Single quotes are doubled so that user text stays inside its SQL literal; for example
        ' O'Neil becomes O''Neil.
        parts(IntConstants.GetValue(8168)) = txtDesde.Text.Replace("'", "''")
        parts(IntConstants.GetValue(8172)) = StringDecoder.GetString(25120)
        parts(IntConstants.GetValue(8176)) = txtHasta.Text.Replace("'", "''")
        parts(IntConstants.GetValue(8180)) = StringDecoder.GetString(25155)
        parts(IntConstants.GetValue(8184)) = _dataPath
        parts(IntConstants.GetValue(8188)) = _dataSource
        parts(IntConstants.GetValue(8192)) = StringDecoder.GetString(6007)
        Dim result As Integer = db.GrabacionBD(String.Concat(parts))
        ' Each control's visibility comes from a constant, where any nonzero value means visible.
        frHorario.Visible = IntConstants.GetValue(8196) <> 0
        fr_botones.Visible = IntConstants.GetValue(8200) <> 0
        cmd_Generales.Visible = IntConstants.GetValue(8204) <> 0
        cmd_Otros.Visible = IntConstants.GetValue(8208) <> 0
        Button1.Visible = IntConstants.GetValue(8212) <> 0
        Button2.Visible = IntConstants.GetValue(8216) <> 0
    End Sub

    Private Sub OpenPermissionsForm(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPermisos.Click
        ' The dialog gets the same connection, paths, resizer and config path as this form.
        ' ShowDialog blocks until it closes.
        Dim form As PermisosUsuarios.frmPrincipal = PermisosUsuarios.frmPrincipal.Instance(_connection, _dataPath, _dataSource, _resizer, _configPath)
        form.ShowDialog()
    End Sub

    Private Sub OpenViewerForm(ByVal sender As Object, ByVal e As EventArgs) Handles cmdConfigVisor.Click
        Dim form As Visor.frmPrincipal = Visor.frmPrincipal.Instance(_connection, _dataPath, _dataSource, _resizer, _configPath)
        form.ShowDialog()
    End Sub

    ''' <summary>
    ''' The panel is positioned before it is shown, and its visibility is set last.
    ''' </summary>
    Private Sub OpenDemoDataPanel(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEliminarDatosPrueba.Click
        cmd_Generales.Visible = IntConstants.GetValue(8220) <> 0
        cmd_Otros.Visible = IntConstants.GetValue(8224) <> 0
        frEliminarDatosPrueba.Top = IntConstants.GetValue(8228)
        frEliminarDatosPrueba.Left = IntConstants.GetValue(8232)
        fr_botones.Visible = IntConstants.GetValue(8236) <> 0
        Button1.Visible = IntConstants.GetValue(8240) <> 0
        Button2.Visible = IntConstants.GetValue(8244) <> 0
        frEliminarDatosPrueba.Visible = IntConstants.GetValue(8248) <> 0
    End Sub

    Private Sub CloseDemoDataPanel(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancelarEliminarDatosPrueba.Click
        frEliminarDatosPrueba.Visible = IntConstants.GetValue(8252) <> 0
        fr_botones.Visible = IntConstants.GetValue(8256) <> 0
        cmd_Generales.Visible = IntConstants.GetValue(8260) <> 0
        cmd_Otros.Visible = IntConstants.GetValue(8264) <> 0
        Button1.Visible = IntConstants.GetValue(8268) <> 0
        Button2.Visible = IntConstants.GetValue(8272) <> 0
    End Sub

    Private Sub ConfirmDeleteTestData(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptarEliminarDatosPrueba.Click
        ' Deletes first, then reuses the cancel handler to restore the buttons. That handler
        ' ignores its sender.
        DeleteTestData()
        CloseDemoDataPanel(cmdCancelarEliminarDatosPrueba, e)
    End Sub

    ''' <summary>
    ''' Removes the demo data that the program ships with, the rows of the tables that a shop fills
    ''' first and that the import fills (items, customers and services), and records the removal
    ''' where HaEliminadoDatosPrueba looks for it, so that the removal button goes.
    ''' </summary>
    Private Sub DeleteTestData()
        ' Clears each of the three tables in turn through the local delete, passing an empty last
        ' argument.
        For Each tabla As String In {gc_strPRODUCTO, gc_strCLIENTE, gc_strSERVICIO}
            _dbConnection.Delete_BD_Local(tabla, _languageCode, _isLoaded, "")
        Next
        GuardarFila(StringDecoder.GetString(22534))
        ' The button's visibility is recomputed from HaEliminadoDatosPrueba after the row is
        ' saved, so it follows what was stored.
        cmdEliminarDatosPrueba.Visible = Not HaEliminadoDatosPrueba()
    End Sub

    Private Sub OnFormShown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' The range is reloaded every time the form is shown, and then focus moves to the name
        ' box.
        LoadDateRange()
        txtnombre.Focus()
    End Sub

    Private Sub OnNoImageClick(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNoImagen.Click
        ' The logo is replaced by the shared placeholder and its Tag is cleared. Change mode
        ' starts only when editing and changes are both allowed.
        piclogo.Image = ImageHolder.Value
        piclogo.Tag = ""
        If _isEditing Then
            If _changesAllowed Then ModoCambios()
        End If
    End Sub

    Private Sub SaveTerminalFilter(ByVal sender As Object, ByVal e As EventArgs) Handles chkActivarFiltroTerminal.CheckedChanged
        ' Runs on every check change, in either direction. After the first statement, the second
        ' chooses one of two fragments by the Checked state.
        Dim result As Integer = _dbConnection.GrabacionBD(StringDecoder.GetString(38644))
        _dbConnection.GrabacionBD(StringDecoder.GetString(38786) & IIf(chkActivarFiltroTerminal.Checked, StringDecoder.GetString(16414), StringDecoder.GetString(20038)) & StringDecoder.GetString(7441))
    End Sub

    Private Sub OnDailyCashCheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkCajaDiaria.CheckedChanged
        If _isEditing Then
            If _changesAllowed Then
                ' The message style comes from a constant, and ModoCambios runs after the box
                ' closes whichever button was pressed.
                Dim answer As MsgBoxResult = MsgBox(StringDecoder.GetString(38948), CType(IntConstants.GetValue(8724), MsgBoxStyle), StringDecoder.GetString(39262))
                ModoCambios()
            End If
        End If
    End Sub

End Class
