Partial Public Class frmImportacion
    Inherits System.Windows.Forms.Form

    ' Variable para saber que botón es el que se está seleccionando

    ''' <summary>
    ''' Runs each time the source list selection changes, including when this handler removes an
    ''' item. It writes only into the field that last had focus, and only if that field has no
    ''' column yet.
    ''' </summary>
    Private Sub AdvanceToNextField(sender As Object, e As EventArgs) Handles lbOrigen.SelectedIndexChanged
        ' -------------------------------
        ' Si el botón no tiene ya asignada otra columna
        ' entonces se copia el dato.
        ' -------------------------------
        If IsNothing(_currentButton) = False AndAlso _currentButton.Tag = Nothing Then
            ' Se copia de la columna de los excel y se pega en el botón de destino.
            _currentButton.Text = _currentButton.Text & " - " & lbOrigen.Text

            'Se guarda en el tag de cada campo el origen, para su posterior tratamiento. El fin de dejar que se vea, es para
            ' que el usuario entienda lo que está pasando con un rastro de su acción.
            _currentButton.Tag = lbOrigen.Text

            'Eliminamos la columna asignada de la lista de origen
            lbOrigen.Items.RemoveAt(lbOrigen.SelectedIndex)

            ' Dado que ya hay datos para importar, mostramos el botón para su posterior tratamiento.
            Me.cmdImportar.Visible = True

            ' Each case marks its field as mapped and moves focus to the next field of the same
            ' group. Moving focus raises GotFocus there, so the next pick goes to that field. The
            ' last field of each group (CBarras, CP, Serv_Impuesto) moves focus nowhere.
            ' _currentButton then stays on an already mapped field, and later picks are ignored
            ' until the user focuses another field.
            Select Case _currentButton.Name
                    ' Producto
                Case cmdProd_Nombre.Name
                    ' Cases are matched by control Name, so every mapping button needs a distinct
                    ' Name for this dispatch to reach the right branch.
                    picOk_ProdNombre.Visible = True
                    picNo_ProdNombre.Visible = True
                    ' Actualizamos el foco al siguiente punto de importación
                    cmdProd_Precio.Focus()
                Case cmdProd_Precio.Name
                    picOk_ProdPrecio.Visible = True
                    picNO_ProdPrecio.Visible = True
                    ' Actualizamos el foco al siguiente punto de importación
                    cmdProd_Impuesto.Focus()
                Case cmdProd_Impuesto.Name
                    picOk_ProdImpuesto.Visible = True
                    picNO_ProdImpuesto.Visible = True
                    ' Actualizamos el foco al siguiente punto de importación
                    cmdProd_Coste.Focus()
                Case cmdProd_Coste.Name
                    picOk_ProdCoste.Visible = True
                    picNO_ProdCoste.Visible = True
                    ' Actualizamos el foco al siguiente punto de importación
                    cmdProd_Stock.Focus()
                Case cmdProd_Stock.Name
                    picOk_ProdStock.Visible = True
                    picNO_ProdStock.Visible = True
                    ' Actualizamos el foco al siguiente punto de importación
                    cmdProd_CBarras.Focus()
                Case cmdProd_CBarras.Name
                    picOk_ProdCBarras.Visible = True
                    picNO_ProdCBarras.Visible = True
                ' Client fields follow this focus order: Nombre, Apellidos, Cif, Telefono, Movil,
                ' Email, Direccion, Poblacion, Provincia, CP.
                Case cmd_Cliente_Nombre.Name
                    picOK_Nombre.Visible = True
                    picNo_Nombre.Visible = True
                    ' Actualizamos el foco al siguiente punto de importación
                    cmd_Cliente_Apellidos.Focus()
                Case cmd_Cliente_Apellidos.Name
                    picOK_Comercial.Visible = True
                    picNo_Comercial.Visible = True
                    ' Actualizamos el foco al siguiente punto de importación
                    cmd_Cliente_Cif.Focus()
                Case cmd_Cliente_Cif.Name
                    TaxIdOkPicture.Visible = True
                    TaxIdMissingPicture.Visible = True
                    ' Moves on to the phone field, like the other client steps.
                    cmd_Cliente_Telefono.Focus()
                Case cmd_Cliente_Telefono.Name
                    picOK_Telefono.Visible = True
                    picNo_Telefono.Visible = True
                    ' Actualizamos el foco al siguiente punto de importación
                    cmd_Cliente_Movil.Focus()
                Case cmd_Cliente_Movil.Name
                    picOK_Movil.Visible = True
                    picNo_Movil.Visible = True
                    ' Actualizamos el foco al siguiente punto de importación
                    cmd_Cliente_Email.Focus()
                Case cmd_Cliente_Email.Name
                    picOK_Email.Visible = True
                    picNo_Email.Visible = True
                    ' Actualizamos el foco al siguiente punto de importación
                    cmd_Cliente_Direccion.Focus()
                Case cmd_Cliente_Direccion.Name
                    picOK_Direccion.Visible = True
                    picNo_Direccion.Visible = True
                    ' Actualizamos el foco al siguiente punto de importación
                    cmd_Cliente_Poblacion.Focus()
                Case cmd_Cliente_Poblacion.Name
                    picOK_Poblacion.Visible = True
                    picNo_Poblacion.Visible = True
                    ' Actualizamos el foco al siguiente punto de importación
                    cmd_Cliente_Provincia.Focus()
                Case cmd_Cliente_Provincia.Name
                    picOK_Provincia.Visible = True
                    picNo_Provincia.Visible = True
                    ' Actualizamos el foco al siguiente punto de importación
                    cmd_Cliente_CP.Focus()
                Case cmd_Cliente_CP.Name
                    CpOkPicture.Visible = True
                    CpMissingPicture.Visible = True
                ' Service fields follow this focus order: Descripcion, Precio, Impuesto.
                Case cmdServ_Descripcion.Name
                    cmdOKServ_Descripcion.Visible = True
                    cmdNOServ_Descripcion.Visible = True
                    ' Actualizamos el foco al siguiente punto de importación
                    cmdServ_Precio.Focus()
                Case cmdServ_Precio.Name
                    cmdOKServ_Precio.Visible = True
                    cmdNOServ_Precio.Visible = True
                    ' Actualizamos el foco al siguiente punto de importación
                    cmdServ_Impuesto.Focus()
                Case cmdServ_Impuesto.Name
                    cmdOKServ_Impuesto.Visible = True
                    cmdNOServ_Impuesto.Visible = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Activated is raised every time the form regains activation, not only on first show. Focus
    ''' therefore returns to the first field of the group chosen by _batchCode. Any value other than
    ''' the two tested strings, including Nothing, selects the service group.
    ''' </summary>
    Private Sub RestoreFocusToLastField(sender As Object, e As EventArgs) Handles Me.Activated
        If _batchCode = "txtProd_NOMBRE" Then
            cmdProd_Nombre.Focus()
        ElseIf _batchCode = "txtClienteNombre" Then
            cmd_Cliente_Nombre.Focus()
        Else
            cmdServ_Descripcion.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shared by all mapping buttons so that exactly one field at a time is highlighted and tracked
    ''' as the target of the next source column.
    ''' </summary>
    Private Sub HighlightButton(sender As Object, e As EventArgs) Handles _
        cmd_Cliente_CP.GotFocus, cmd_Cliente_Provincia.GotFocus, cmd_Cliente_Poblacion.GotFocus, cmd_Cliente_Direccion.GotFocus, _
        cmd_Cliente_Email.GotFocus, cmd_Cliente_Movil.GotFocus, cmd_Cliente_Telefono.GotFocus, cmd_Cliente_Cif.GotFocus, _
        cmd_Cliente_Apellidos.GotFocus, cmd_Cliente_Nombre.GotFocus, cmdProd_CBarras.GotFocus, cmdProd_Stock.GotFocus, cmdProd_Coste.GotFocus, _
        cmdProd_Impuesto.GotFocus, cmdProd_Precio.GotFocus, cmdProd_Nombre.GotFocus, cmdServ_Impuesto.GotFocus, cmdServ_Precio.GotFocus, _
        cmdServ_Descripcion.GotFocus

        ' The source list is not among the handled controls, so clicking it leaves _currentButton
        ' on the field that had focus before. That is how the list handler knows which field to
        ' fill.
        _currentButton = sender
        _currentButton.BackColor = Color.Yellow
    End Sub

    Private Sub ApplyExitButtonColor(sender As Object, e As EventArgs) Handles _
        cmd_Cliente_CP.LostFocus, cmd_Cliente_Provincia.LostFocus, cmd_Cliente_Poblacion.LostFocus, cmd_Cliente_Direccion.LostFocus, _
        cmd_Cliente_Email.LostFocus, cmd_Cliente_Movil.LostFocus, cmd_Cliente_Telefono.LostFocus, cmd_Cliente_Cif.LostFocus, _
        cmd_Cliente_Apellidos.LostFocus, cmd_Cliente_Nombre.LostFocus, cmdProd_CBarras.LostFocus, cmdProd_Stock.LostFocus, cmdProd_Coste.LostFocus, _
        cmdProd_Impuesto.LostFocus, cmdProd_Precio.LostFocus, cmdProd_Nombre.LostFocus, cmdServ_Impuesto.LostFocus, cmdServ_Precio.LostFocus, _
        cmdServ_Descripcion.LostFocus
        ' cmdSalir's colour serves as the neutral colour, undoing the yellow set in
        ' HighlightButton. Changing cmdSalir's BackColor changes the colour of every field that
        ' loses focus.
        sender.BackColor = cmdSalir.BackColor
    End Sub

End Class
