' Handles row navigation and the new, edit, delete and save buttons of the services form. Grid
' clicks and the first-row button select a row's second cell and call MostrarServicio. The pending
' action lives in _currentAction: "" for a new entry, the image path for an edit, "eliminar" for a
' delete. OnSaveClicked picks its branch from that value. Text changes enter edit mode only while
' both _canModify and _changeModeEnabled are true. Saving checks the code through
' CountServicesByCode, which skips the row whose id equals _idServicio, so LoadCodes sets that id
' for a new entry.
Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

#Region "Botones de desplazamiento"

    Private Sub OnFirstRowClicked(sender As Object, e As EventArgs) Handles cmdPrimero.Click
        ' An empty grid has no first row. Otherwise the second cell of the first row is selected.
        If grid_Servicios.RowCount > 0 Then
            grid_Servicios.ClearSelection()
            grid_Servicios.CurrentCell = grid_Servicios.Rows(0).Cells(1)

            grid_Servicios.Refresh()
            MostrarServicio()

        End If
    End Sub

    Private Sub OnServicesGridCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_Servicios.CellClick
        Dim fila As Long
        fila = e.RowIndex

        ' A header click (index -1) or an index past the end falls back to row 0.
        If fila < 0 Or fila >= grid_Servicios.Rows.Count Then
            fila = 0
        End If

        grid_Servicios.ClearSelection()
        ' Column 1 is used here as in cmdPrimero, so both paths leave the grid with the same
        ' current cell before MostrarServicio runs.
        grid_Servicios.CurrentCell = grid_Servicios.Rows(fila).Cells(1)

        grid_Servicios.Refresh()
        MostrarServicio()

    End Sub

#End Region


#Region "Botones del Fomulario"

    Private Sub OnNewClicked(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        _canModify = True
        lblMensajeEliminar.Visible = False

        ' ClearFields puts "sin rango" into txtcodigo, and LoadCodes then overwrites it, so this
        ' order must hold.
        ClearFields()
        LoadCodes()

        txtnombre.Focus()

        ' This is set last because the text changes made by ClearFields and LoadCodes can call
        ' ModoCambios, which would mark the form as an edit. Setting "" afterwards makes
        ' OnSaveClicked treat the form as a new entry.
        _currentAction = ""

    End Sub

    ''' <summary>
    ''' Sets _idServicio to the highest stored codigo_servicio plus one. It then proposes
    ''' menor_registro + 1 as the code, or "sin rango", and steps up until no other service holds
    ''' that code.
    ''' </summary>
    Private Sub LoadCodes()

        Dim sqlmax As String
        Dim _dtbMax As Data.DataTableReader

        sqlmax = "select max(codigo_servicio) from servicios"

        _dtbMax = _database.ConsultaBD_DataTableReader(sqlmax)

        If _dtbMax.Read = True Then

            ' An empty table gives a null maximum, so the first code is 1. If the highest code is
            ' 41, _idServicio becomes 42.
            _idServicio = Long.Parse(IIf(IsDBNull(_dtbMax("")) = True, 0, _dtbMax(""))) + 1
        Else
            _idServicio = 1
        End If

        Dim SqlRegistro As String
        Dim _dtbRegistro As Data.DataTableReader

        SqlRegistro = "select menor_registro from empresa"

        _dtbRegistro = _database.ConsultaBD_DataTableReader(SqlRegistro)
        If _dtbRegistro.Read = True Then
            If IsNumeric(_dtbRegistro("menor_registro")) = False Then
                txtcodigo.Text = ""
            Else
                ' The field value is added to 1 as a number and the sum is stored as text, so 10
                ' becomes "11".
                txtcodigo.Text = _dtbRegistro("menor_registro") + 1
            End If
        Else
            txtcodigo.Text = "sin rango"
        End If

        If txtcodigo.Text = "" Then
            txtcodigo.Text = "sin rango"
        End If

        Dim max, registro As Long

        ' CountServicesByCode returns the taken code itself, so the second query repeats the first
        ' and the loop starts at max + 1. Example: the proposal is 11 and codes 11 and 12 are
        ' held, so the result is 13.
        max = CountServicesByCode(txtcodigo.Text)
        If max > 0 Then
            txtcodigo.Text = max
            registro = CountServicesByCode(txtcodigo.Text)
            If registro > 0 Then
                Dim cont As Long
                cont = max + 1
                txtcodigo.Text = cont

                Do While CountServicesByCode(txtcodigo.Text) > 0
                    cont = cont + 1
                    txtcodigo.Text = cont
                Loop
            End If
        End If

    End Sub

    Private Function CountServicesByCode(ByVal codigo As String) As Long
        Dim objdtb As Data.DataTableReader
        Dim sw As Long
        sw = 0

        Dim numero As Long
        If Not Long.TryParse(codigo, numero) Then numero = 0

        ' Non-numeric text such as "sin rango" is queried as code 0. The row whose id_servicio
        ' equals _idServicio is excluded. The return value is the matching code itself, not a count,
        ' and is 0 when no other service holds the code.
        objdtb = _database.ConsultaBD_DataTableReader("select codigo_servicio from servicios WHERE codigo_servicio =" & CStr(numero) & " and id_servicio<>" & _idServicio)

        If objdtb.Read = True Then
            ' Only the first matching row is read.
            sw = objdtb("codigo_servicio")
        End If

        objdtb.Close()

        Return sw
    End Function

    Private Sub ClearFields()
        txtnombre.Text = ""
        txtcodigo.Text = "sin rango"
        txtMargen.Text = "sin rango"
        txtPrecio.Text = "sin rango"
        txtDuracion.Text = "sin rango"
        txtImpuesto.Text = "sin rango"
        txtSegundoImpuesto.Text = "sin rango"

        picImagen.BackColor = Color.Transparent
        picImagen.Tag = ""

        chMostrarEnCaja.Checked = True
        lblPos.Text = 101
    End Sub

    Private Sub ApplyFocusColor(sender As Object, e As EventArgs) Handles txtnombre.GotFocus, txtcodigo.GotFocus, txtMargen.GotFocus, txtPrecio.GotFocus, txtDuracion.GotFocus, txtSegundoImpuesto.GotFocus, txtImpuesto.GotFocus

        ' BackColor is reached late-bound through sender, and every control in this handler list
        ' is a text box.
        sender.BackColor = _colorizer.ObtenerColor_Foco

    End Sub

    Private Sub ApplyTextBoxColor(sender As Object, e As EventArgs) Handles txtcodigo.LostFocus, txtnombre.LostFocus, txtMargen.LostFocus, txtPrecio.LostFocus, txtDuracion.LostFocus, txtSegundoImpuesto.LostFocus, txtImpuesto.LostFocus

        sender.BackColor = _colorizer.ObtenercolorTextBox

    End Sub

    ''' <summary>
    ''' Programmatic changes also fire this, including those made in ClearFields, LoadCodes and
    ''' MostrarServicio.
    ''' </summary>
    Private Sub OnRefreshRequested(sender As Object, e As EventArgs) Handles lblSeccionSeleccionada.TextChanged, txtcodigo.TextChanged, txtnombre.TextChanged, txtMargen.TextChanged, txtPrecio.TextChanged, txtSegundoImpuesto.TextChanged, txtImpuesto.TextChanged, txtDuracion.TextChanged

        If _canModify = True Then
            If _changeModeEnabled = True Then
                ModoCambios()
            End If
        End If

    End Sub

    Sub ModoCambios()

        ' The save/cancel panel is shown at the top, lined up with the first-row button.
        fm_boton.Top = 6
        fm_boton.Left = cmdPrimero.Left
        fm_boton.Visible = True

        lblMensajeEliminar.Visible = False

        ' The edit marker is set only when no action is pending (Nothing, as MostrarServicio
        ' leaves it), so later text changes never replace "eliminar" nor the new entry's "".
        If _currentAction Is Nothing Then
            _currentAction = "imagenes/calUS.PNG"
        End If

    End Sub

    Private Sub OnCancelClicked(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ExitEditMode()
        ' After a cancel, _canModify is reloaded from the restriction stored for this form's name,
        ' which undoes the True set by OnNewClicked.
        _canModify = _colorizer.ObtenerRestriccionModificar(Me.Name)
    End Sub

    Private Sub ExitEditMode()

        fm_boton.Visible = False

        Label5.Visible = False

        lblMensajeEliminar.Visible = False


        MostrarServicio()
    End Sub

    ''' <summary>
    ''' This and the next two handlers repeat the check in OnRefreshRequested but have no Handles
    ''' clause.
    ''' </summary>
    Private Sub OnNameChangedRefresh(sender As Object, e As EventArgs)

        If _canModify = True Then
            If _changeModeEnabled = True Then
                ModoCambios()
            End If
        End If

    End Sub

    Private Sub OnTaxChangedRefresh(sender As Object, e As EventArgs)

        If _canModify = True Then
            If _changeModeEnabled = True Then
                ModoCambios()
            End If
        End If
    End Sub

    Private Sub OnMarginChangedRefresh(sender As Object, e As EventArgs)

        If _canModify = True Then
            If _changeModeEnabled = True Then
                ModoCambios()
            End If
        End If
    End Sub

    Private Sub OnSaveClicked(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim codigo As Long
        ' codigo is 0 when no other service holds the entered code, and otherwise it is that code.
        codigo = CountServicesByCode(txtcodigo.Text)

        Select Case _currentAction
            Case ""
                If codigo = 0 Then '0 por que no existe nungun servicio con ese codigo
                    If guardar_datos() Then
                        ExitEditMode()
                        ' Only the new-entry path reloads _canModify after saving. The edit path
                        ' leaves it as it was.
                        _canModify = _colorizer.ObtenerRestriccionModificar(Me.Name)
                    End If

                Else

                    ' Str gives a positive code with a leading space before it is passed to the
                    ' name lookup.
                    MsgBox("CODIGO DE SERVICIO ASIGNADO A OTRO PRODUCTO " & obtenernomServXCodigo(Str(codigo)), MsgBoxStyle.Critical, "Error de Guardado")
                End If
            Case "imagenes/calUS.PNG"
                If codigo = 0 Then  'efectivamente es el mismo servicio y puedo actualizar los datos
                    If guardar_datos() Then
                        ExitEditMode()


                    End If
                Else
                    MsgBox("CODIGO DE SERVICIO ASIGNADO A OTRO PRODUCTO " & obtenernomServXCodigo(Str(codigo)), MsgBoxStyle.Critical, "Error de Guardado")
                End If
            Case "eliminar"
                ' The delete branch does not look at codigo.
                DeleteService()
                ExitEditMode()
        End Select

    End Sub

    Private Sub OnDeleteClicked(sender As Object, e As EventArgs) Handles cmdEliminar.Click
        ' ModoCambios runs first and may set the edit marker, and the next line then replaces it,
        ' so the delete wins over any pending edit.
        ModoCambios()
        _currentAction = "eliminar"
        lblMensajeEliminar.Visible = True

    End Sub



#End Region

End Class
