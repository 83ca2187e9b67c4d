Imports PanelTactil
Imports App

Public Class frmObservacionesCaja
    Dim _ColoresFormulario As Utilidades.Colorear
    Dim _FormatoFecha As String = "dd/MM/yyyy"
    Dim _fechasConAño As Boolean = False

    ''' <summary>
    ''' Order matters: the colour helper is created before lanzarPrincipal, because lanzarPrincipal
    ''' applies those colours right after InitializeComponent builds the controls, and translation
    ''' can only run once the controls exist. The colour key is the running assembly's name, a dot,
    ''' and this form's full type name.
    ''' </summary>
    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size)
        'Ponemos el color de los objetos del formulario
        _ColoresFormulario = New Utilidades.Colorear(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)

        lanzarPrincipal(tamaño, posicion)

        'Traducimos el formulario
        TraducirControles()

        'Si es SQL Server hay que ponerle SQL
        If LCase(SalesGlobals.Database._conexion.ConnectionString).Contains("sql") Or LCase(SalesGlobals.Database._conexion.ConnectionString).Contains("pdo") Then
            _fechasConAño = True
            ' If the connection string contains "sql" or "pdo" in any letter case, every date
            ' literal this form builds is written year first instead of day first, with the same
            ' separators.
            _FormatoFecha = "yyyy/MM/dd"
        End If

    End Sub


#Region "Carga del formulario"
    'Con esto traducimos todo el formulario
    Private Sub TraducirControles()
        ' For "es-ES" the controls keep their designer text. For any other code a new Idiomas
        ' replaces the shared SalesGlobals.Languages before the form is translated.
        If SalesGlobals.BranchCode <> "es-ES" Then
            SalesGlobals.Languages = New Utilidades.Idiomas
            SalesGlobals.Languages.TraducirFormulario(SalesGlobals.DbConnection, Me)
        End If
    End Sub

    'Preparación del tamaño, posición y color del formulario
    Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        InitializeComponent()

        'Personalizamos los colores del formulario
        _ColoresFormulario.ColorearFormulario(Me)

        ' Scales the form and its controls from the designer size to the requested size before
        ' moving it to the given point.
        SalesGlobals.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)

        Me.Top = posicion.Y
        Me.Left = posicion.X
    End Sub

    'Cargando el formulario
    Private Sub frmObservacionesCaja_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The panel's colour toggle starts from the shared UseBarcode setting, and
        ' panelEmpleados_ColorActivadoChanged writes it back when it changes.
        panelEmpleados.ColorActivado = SalesGlobals.UseBarcode
        lblNomEmpleado.Text = ""
        CargarObservaciones()
    End Sub

    Private Sub CargarObservaciones()
        Me.lbObservaciones.Rows.Clear()
        Dim _Consulta As String
        ' Lists only notes with IdTrabajador -1 dated today, formatted with _FormatoFecha, for the
        ' warehouse in LastDocumentCode. GuardarObservaciones writes rows with exactly these
        ' values, so a note saved here shows up here the same day.
        _Consulta = "SELECT Observaciones,Empleado,Fecha FROM Observaciones WHERE IdTrabajador = -1" & " and Fecha = '" & Format(Date.Now.Date, _FormatoFecha) & "' AND Almacen = '" & SalesGlobals.LastDocumentCode & "'"
        Dim dr1 As OleDb.OleDbDataReader
        dr1 = SalesGlobals.Database.ConsultaBD(_Consulta)
        While dr1.Read
            ' The cell holds the date, " - ", the first 15 characters, "..." and then the full
            ' note. For example "Cambio de turno sin cambios" becomes "…Cambio de turno...Cambio
            ' de turno sin cambios". The edit code takes everything after the first "..." to get
            ' the full note back.
            Me.lbObservaciones.Rows.Add(dr1.Item("Fecha") & " - " & Mid(dr1.Item("Observaciones"), 1, 15) & "..." & dr1.Item("Observaciones"), dr1.Item("Empleado"))
        End While
        ' The reader is closed here so that the shared connection can run the insert, update and
        ' delete commands later.
        dr1.Close()
    End Sub

#End Region

#Region "Botones Empleados"

    Private Sub cmdNueva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNueva.Click
        CargarListaEmpleados()
        ' Swaps views: the new-note panel takes the list panel's place, and cmd_Salir_Click swaps
        ' them back.
        frNueva.Location = frInicio.Location
        frInicio.Visible = False
        frNueva.Visible = True
    End Sub

#End Region

#Region "Métodos Empleados"

    Private Sub CargarListaEmpleados()
        For Each obj As PanelTactil.ObjetoPanel In SalesGlobals.PanelItems
            ' Images show only when UseBarcode equals 1. Each call adds another ClickBoton handler
            ' to the shared items in SalesGlobals.PanelItems.
            obj.MostrarImagen = (SalesGlobals.UseBarcode = 1)
            AddHandler obj.ClickBoton, AddressOf CargarDatosEmpleado
        Next
        panelEmpleados.MostrarLista(SalesGlobals.PanelItems)
    End Sub

    Private Sub CargarDatosEmpleado(ByVal sender As System.Object, ByVal e As PanelTactil.ObjetoPanel)
        Dim empleado As SalesGlobals.EmployeeEntry
        empleado = e.Valor
        ' Shows the name plus the first three letters of the surname. The code goes into Tag for
        ' the save check in Button1_Click.
        lblNomEmpleado.Text = empleado.Name & " - " & Microsoft.VisualBasic.Strings.Left(empleado.Surname, 3) & "..."
        lblNomEmpleado.Tag = empleado.Code
        txtNuevaObs.Focus()
    End Sub

#End Region

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub cmd_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        frInicio.Visible = True
        frNueva.Visible = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Saves nothing when the note text is empty; after a save the list is reloaded so the new
        ' note appears.
        If lblNomEmpleado.Tag > -1 Then
            If txtNuevaObs.Text.Length > 0 Then
                GuardarObservaciones()
                CargarObservaciones()
                frInicio.Visible = True
                frNueva.Visible = False
            End If
        End If
    End Sub

#Region "Métodos con observaciones"

    Public Sub GuardarObservaciones()
        Dim _Consulta As String = "INSERT INTO Observaciones (Fecha , Hora , IdTrabajador , Observaciones , Empleado , Almacen) VALUES("
        _Consulta = _Consulta & "'" & Format(Date.Now.Date, _FormatoFecha) & "'" & ","

        ' The time is the short time string of the current culture, quoted like the date.
        _Consulta = _Consulta & "'" & Date.Now.ToShortTimeString & "'" & ","

        ' The till's notes are nobody's record (IdTrabajador -1); the employee who wrote it is kept.
        _Consulta = _Consulta & "-1,"

        ' Apostrophes become an acute accent so the note cannot end the quoted SQL literal.
        _Consulta = _Consulta & "'" & Replace(Me.txtNuevaObs.Text, "'", "´") & "',"

        _Consulta = _Consulta & "?,"

        _Consulta = _Consulta & "'" & SalesGlobals.LastDocumentCode & "'" & ")"

        Using cmd As New OleDb.OleDbCommand(_Consulta, SalesGlobals.Database._conexion)
            ' Fills the single "?" placeholder with the employee label text, for example "Ana -
            ' Gar...", which is the text later matched in the Empleado column.
            cmd.Parameters.Add(New OleDb.OleDbParameter("", Replace(lblNomEmpleado.Text, "'", "´")))
            cmd.ExecuteNonQuery()
        End Using
    End Sub

#End Region

#Region "Botones con Observaciones, modificar"


    Private Sub lbObservaciones_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles lbObservaciones.CellClick
        ' Docks the edit panel to the bottom of the list view and shrinks the grid to end 10
        ' pixels above it, hiding the buttons it would cover.
        Me.frModObservacion.Top = Me.frInicio.Height - Me.frModObservacion.Height
        Me.frModObservacion.Left = 0
        Me.frModObservacion.Visible = True
        Me.lbObservaciones.Height = Me.frModObservacion.Top - 10
        Me.cmdNueva.Visible = False
        Me.cmd_Salir.Visible = False
        Dim _Totalconcat As String = Me.lbObservaciones.Rows(e.RowIndex).Cells("Observacion").Value
        ' Recovers the full note by taking the text after the first "..." of the cell.
        Me.txtModObservacion.Text = _Totalconcat.Substring(_Totalconcat.IndexOf("...") + 3)
        ' The row index is kept in Tag so that cmdAceptarMod_Click can find the same row again.
        Me.txtModObservacion.Tag = e.RowIndex
        Me.txtModObservacion.Focus()
    End Sub

    Private Sub cmdCancelarMod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelarMod.Click
        Me.frModObservacion.Visible = False
        ' Restores the grid height so that it ends at the top of the new-note button again.
        Me.lbObservaciones.Height = Me.cmdNueva.Top
        Me.cmdNueva.Visible = True
        Me.cmd_Salir.Visible = True
    End Sub

    Private Sub cmdAceptarMod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptarMod.Click
        Dim _obser As String = Me.lbObservaciones.Rows(Me.txtModObservacion.Tag).Cells("Observacion").Value
        _obser = _obser.Substring(_obser.IndexOf("...") + 3)
        Dim _Empl As String = Me.lbObservaciones.Rows(Me.txtModObservacion.Tag).Cells("Empleado").Value
        Dim _NewObserv As String = ""
        ' Apostrophes in the new text become an acute accent, the same as on insert.
        _NewObserv = "Observaciones='" & Replace(Me.txtModObservacion.Text, "'", "´") & "'"
        ' An empty text deletes the note instead of updating it. Rows are matched by today's date,
        ' warehouse, employee and old note text, so identical notes by the same employee are
        ' changed or removed together.
        If Me.txtModObservacion.Text.Length > 0 Then
            SalesGlobals.Database.Update_BD_Local("Observaciones", _NewObserv, SalesGlobals.Comment, SalesGlobals.UseRemoteSync, "Where Fecha = '" & Format(Date.Now.Date, _FormatoFecha) & "' AND Almacen = '" & SalesGlobals.LastDocumentCode & "' AND Empleado = '" & Replace(_Empl, "'", "''") & "' AND Observaciones = '" & Replace(_obser, "'", "''") & "'", False, "", "", "", 0)
        Else
            SalesGlobals.Database.Delete_BD_Local("Observaciones", SalesGlobals.Comment, SalesGlobals.UseRemoteSync, "Where Fecha = '" & Format(Date.Now.Date, _FormatoFecha) & "' AND Almacen = '" & SalesGlobals.LastDocumentCode & "' AND Empleado = '" & Replace(_Empl, "'", "''") & "' AND Observaciones = '" & Replace(_obser, "'", "''") & "'")
        End If
        Me.frModObservacion.Visible = False
        Me.lbObservaciones.Height = Me.cmdNueva.Top
        Me.cmdNueva.Visible = True
        Me.cmd_Salir.Visible = True
        CargarObservaciones()
    End Sub

#End Region


    Private Sub txtNuevaObs_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNuevaObs.GotFocus
        Me.txtNuevaObs.BackColor = _ColoresFormulario.ObtenerColor_Foco
        ' Selecting all the text on focus means typing replaces the current contents.
        Me.txtNuevaObs.SelectAll()
    End Sub

    Private Sub txtNuevaObs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNuevaObs.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Escape) Then
        ElseIf e.KeyChar = Convert.ToChar(Keys.Return) Then
            cmd_Salir_Click(sender, EventArgs.Empty)
        End If
    End Sub

    Private Sub txtModObservacion_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtModObservacion.GotFocus
        Me.txtModObservacion.BackColor = _ColoresFormulario.ObtenerColor_Foco
        Me.txtModObservacion.SelectAll()
    End Sub

    Private Sub txtModObservacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtModObservacion.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Escape) Then
        ElseIf e.KeyChar = Convert.ToChar(Keys.Return) Then
            cmdCancelarMod_Click(sender, EventArgs.Empty)
        End If
    End Sub

    Private Sub panelEmpleados_ColorActivadoChanged(ByVal sender As Object, ByVal e As EventArgs) Handles panelEmpleados.ColorActivadoChanged
        ' The new toggle value is stored as text in the ColorTrabajadores column of the
        ' Configuracion table. The shared setting is then updated so that the next employee list
        ' uses it.
        Dim _Cadena As String = "ColorTrabajadores = '" & panelEmpleados.ColorActivado & "'"
        'Primero en la tabla general
        SalesGlobals.Database.Update_BD_Local("Configuracion", _Cadena, SalesGlobals.Comment, SalesGlobals.UseRemoteSync, "", False, "", "", "", 0)
        SalesGlobals.UseBarcode = panelEmpleados.ColorActivado
    End Sub

End Class
