' Handles the editing side of the pack/service form: field focus and change events, colour
' picking, the accept, cancel and delete buttons, search, and the building of section tiles. Edits
' and colour picks call ModoCambios, which shows fm_boton and sets estado_anterior to Modo_Nuevo
' if no mode is pending, while cmdEliminar sets Modo_Borrar instead. cmdAceptar then acts on
' estado_anterior, and salirModoEdicion hides the edit controls and redraws through
' MostrarPackServicios. The search dialog returns "code;name" text that BuscarEnGrid uses to move
' the grid's current row. Section tiles come from SeccionesPack rows and are built by
' CrearObjetoPanel.
Imports System.Drawing.Drawing2D
Imports Utilidades
Imports ConfRegional
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports Buscar
Imports Recuperar

Partial Public Class frm_Principal
    Inherits Form

    Private Sub txt_LostFocus(sender As Object, e As EventArgs) Handles txtSegundoImpuesto.LostFocus, txtImpuesto.LostFocus, txtPrecio.LostFocus, txtnombre.LostFocus, txtcodigo.LostFocus, txtPCent.LostFocus
        ' sender is typed Object, so BackColor is resolved late-bound at run time; each of the six
        ' listed text boxes gets its colour back from Coloreo once focus leaves it.
        sender.BackColor = Coloreo.ObtenercolorTextBox
    End Sub

    Private Sub txtnombre_TextChanged(sender As Object, e As EventArgs) Handles txtSegundoImpuesto.TextChanged, txtImpuesto.TextChanged, txtPrecio.TextChanged, txtnombre.TextChanged, txtcodigo.TextChanged, lblSeccionSeleccionada.TextChanged
        ' Edits switch the form into change mode only when EjecutandoCodigo is set and
        ' clickSobreEstadoCuenta holds.
        If EjecutandoCodigo Then
            If clickSobreEstadoCuenta Then
                ModoCambios()
            End If
        End If
    End Sub

    Public Sub ModoCambios()
        'Nuevo
        fm_boton.Top = cmdAceptar.Top
        fm_boton.Left = cmdPrimero.Left
        fm_boton.Visible = cmdPrimero.Visible
        ' Only an empty mode becomes Modo_Nuevo, so a pending mode is never overwritten here; for
        ' example, after cmdEliminar has set Modo_Borrar, further edits leave it as Modo_Borrar.
        If estado_anterior = "" Then
            estado_anterior = Modo_Nuevo
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        salirModoEdicion()
        ' Reloads EjecutandoCodigo for this form's name after leaving edit mode; that flag gates
        ' whether later edits and colour picks call ModoCambios.
        EjecutandoCodigo = Coloreo.ObtenerRestriccionModificar(Me.Name)
    End Sub

    Private Sub salirModoEdicion()
        fm_boton.Visible = False
        Label5.Visible = False
        MostrarPackServicios()
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' The cleaned text is converted implicitly to Long, so text that is not numeric raises
        ' InvalidCastException before any mode is checked.
        Dim codigo As Long = QuitarSaltosDeLinea(txtcodigo.Text)


        Select Case (estado_anterior)
            Case Modo_Nuevo
                ' In new mode a save is attempted only when the code equals lCodigoPackServicio; a
                ' code equal to cImpuestos shows the error, and any other code does nothing.
                If (codigo = lCodigoPackServicio) Then
                    If (guardar_datos()) Then
                        salirModoEdicion()
                        EjecutandoCodigo = Coloreo.ObtenerRestriccionModificar(Me.Name)

                    End If
                ElseIf (codigo = cImpuestos) Then
                    ' Str puts a leading space before a non-negative number, and the message ends
                    ' with the pack name that obtenernomPackXCodigo returns for that code.
                    MsgBox("Está intentando guardar un servicio usando el código reservado para el control de impuestos, elija otro código" & obtenernomPackXCodigo(Str(codigo)), MsgBoxStyle.OkOnly, "Error al crear el servicio")
                End If
            Case Modo_Edicion
                If (codigo = lCodigoPackServicio) Then
                    MsgBox("Está intentando guardar un servicio usando el código reservado para el control de impuestos, elija otro código" & obtenernomPackXCodigo(Str(codigo)), MsgBoxStyle.OkOnly, "Error al modificar el servicio")
                ElseIf (codigo = cImpuestos) Then
                    ' In edit mode only a code equal to cImpuestos reaches
                    ' mostrarRepartoComisiones; the other two branches show the same error
                    ' message.
                    mostrarRepartoComisiones()
                Else
                    MsgBox("Está intentando guardar un servicio usando el código reservado para el control de impuestos, elija otro código" & obtenernomPackXCodigo(Str(codigo)), MsgBoxStyle.OkOnly, "Error al modificar el servicio")
                End If

            Case Modo_Borrar
                ca_borrar_PackServicios()
                salirModoEdicion()
        End Select

    End Sub


    Private Sub cmdEliminar_Click(sender As Object, e As EventArgs) Handles cmdEliminar.Click
        ModoCambios()
        ' The order matters: ModoCambios may first set Modo_Nuevo, and this assignment then
        ' replaces it so that the next accept deletes.
        estado_anterior = Modo_Borrar
        lblMensajeEliminar.Visible = True
    End Sub

    ''' <summary>
    ''' Returns False when TextoABuscar is empty or the grid has no rows, and True otherwise,
    ''' including when nothing matched.
    ''' </summary>
    Public Function BuscarEnGrid(TextoABuscar As String, TextoABuscar2 As String, Columna As String, Columna2 As String, ByRef grid As DataGridView) As Boolean
        Dim Su_Respuesta As Boolean = True
        If (TextoABuscar = String.Empty) Then
            Return Not Su_Respuesta
        ElseIf (grid.RowCount = 0) Then
            Return Not Su_Respuesta
        Else
            grid.ClearSelection()

            If (Columna = String.Empty) Then
                ' With no column given, every cell of every row is scanned, and the first row with
                ' any cell whose text contains TextoABuscar is selected.
                Dim Su_Fila = From Filas As DataGridViewRow In grid.Rows _
                            From Celdas As DataGridViewCell In Filas.Cells _
                            Where Celdas.Value IsNot Nothing AndAlso Celdas.Value.ToString.Contains(TextoABuscar) _
                            Select Filas

                If (Su_Fila.Any()) Then
                    grid.Rows(Su_Fila.First.Index).Selected = True
                End If
            Else

                ' When Columna2 is given, only Columna2 is searched, for TextoABuscar2. For
                ' example, cmdBuscar passes code and name, so the match is made on NombreServicio
                ' by name. Contains is a case-sensitive substring test.
                Dim Result = If(Columna2 = String.Empty,
                            (From Filas As DataGridViewRow In grid.Rows _
                            Where Filas.Cells(Columna).Value IsNot Nothing AndAlso Filas.Cells(Columna).Value.ToString.Contains(TextoABuscar) _
                            Select Filas),
                           From Filas As DataGridViewRow In grid.Rows _
                            Where Filas.Cells(Columna2).Value IsNot Nothing AndAlso Filas.Cells(Columna2).Value.ToString.Contains(TextoABuscar2) _
                            Select Filas)

                If (Result.Any()) Then
                    grid.ClearSelection()
                    ' Setting CurrentCell to that row's IdServicio cell moves the grid's current
                    ' row; the row index found in grid is applied to grid_PackServicios.
                    grid.CurrentCell = grid_PackServicios.Rows(Result.First().Index).Cells("IdServicio")
                    grid.Refresh()

                    Return True
                End If

            End If
        End If

        Return Su_Respuesta
    End Function

    Private Sub picColor_Click(sender As Object, e As EventArgs) Handles picColor.Click
        elegirColor()
    End Sub

    Private Sub elegirColor()
        Dim ColorDiag As New ColorDialog
        If ColorDiag.ShowDialog() = DialogResult.OK Then


            ' ToArgb gives a signed Integer, which is stored here as its decimal text.
            Dim Clr As String = ColorDiag.Color.ToArgb

            ' Same length rule CrearObjetoPanel uses to treat a stored colour as set: only a
            ' one-character text such as "0" (transparent black) is ignored; white gives "-1" and
            ' red "-65536", and both are applied.
            If Clr.Length > 1 Then

                ' The decimal ARGB text is kept in Tag, while BackColor shows the chosen colour at
                ' once.
                picColor.Tag = Clr
                picColor.BackColor = ColorDiag.Color

                If EjecutandoCodigo = True Then
                    If clickSobreEstadoCuenta Then
                        ModoCambios()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub ca_borrar_PackServicios()

        'Borrar PackServicios
        ConexionBD_Principal.Update_BD_Local("PackServicios", "Estado=" & Estados.Borrado & ",ModificadoLocal='SI'", "", False, "IdServicio='" & txtcodigo.Text.Replace("'", "''") & "'", False, "", "", "", 0)
        ConexionBD_Principal.Delete_BD_Local("DatosPack", "", False, "IdServicio='" & txtcodigo.Text.Replace("'", "''") & "'")
        MostrarPack_O_Servicios()

        MostrarPackServicios()
    End Sub


    Private Sub cmdBuscar_Click(sender As Object, e As EventArgs) Handles cmdBuscar.Click

        'Mostrar la ventana de zobuscar
        Dim zobuscar_packservicios As New Buscar.PackServicios
        ' An empty result means nothing was chosen; otherwise the text is split on ';', and a
        ' result without a semicolon would make index 1 raise IndexOutOfRangeException.
        Dim a_BuscarFrm As String = zobuscar_packservicios.Buscar("")
        If a_BuscarFrm <> String.Empty Then

            Dim codigoPack As String = Split(a_BuscarFrm, ";")(0)
            Dim nombrePack As String = Split(a_BuscarFrm, ";")(1)


            BuscarEnGrid(codigoPack, nombrePack, "IdServicio", "NombreServicio", grid_PackServicios)
            MostrarPackServicios()
        End If

    End Sub


    Private Sub MostrarBtnsPorServicio()

        Dim Cont As Integer = 0

        Dim objetospanel As New List(Of Object)

        Dim tamLetra As Integer = 14

        ' One tile is made per SeccionesPack row, in reader order, and Cont gives each tile the
        ' position that drives its default colour.
        Dim drd As DataTableReader = ConexionBD_Principal.ConsultaBD_DataTableReader("SELECT IdSeccionPack,NombreSeccionPack,ColorSeccionPack,ColorMarcoSeccionPack,TamañoImagenSeccionPack FROM SeccionesPack")
        While drd.Read

            Dim seccion As New DatosServicio(drd("NombreSeccionPack").ToString, drd("ColorSeccionPack").ToString, drd("ColorMarcoSeccionPack").ToString, drd("TamañoImagenSeccionPack").ToString, drd("IdSeccionPack").ToString)
            objpanel_Secc_Mto = New PanelTactil.ObjetoPanel

            objpanel_Secc_Mto = CrearObjetoPanel(seccion, Cont, tamLetra)

            ' Every tile raises ClickBoton into panelSecciones_Seleccion.
            AddHandler objpanel_Secc_Mto.ClickBoton, AddressOf panelSecciones_Seleccion

            objetospanel.Add(objpanel_Secc_Mto)

            Cont = Cont + 1
        End While

        panelSeccionesMto.MostrarLista(objetospanel)


    End Sub


    ''' <summary>
    ''' valor must hold a DatosServicio, because the implicit cast fails otherwise; Dato1 is used as
    ''' the tile text and Dato2 as the stored colour text.
    ''' </summary>
    Public Function CrearObjetoPanel(valor As Object, i As Integer, ByVal tamLetra As Integer) As PanelTactil.ObjetoPanel

        Dim objetopanel_Secc_Mto_aux As New PanelTactil.ObjetoPanel
        Dim datos As DatosServicio
        datos = valor

        objetopanel_Secc_Mto_aux = New PanelTactil.ObjetoPanel
        objetopanel_Secc_Mto_aux.VisibleLabel = True

        If (datos.Dato2.Length > 1) Then
            ' The stored text is converted to Integer, and the alpha is then forced to 255 whatever
            ' alpha was stored, so the tile is opaque.
            objetopanel_Secc_Mto_aux.ColorBoton = System.Drawing.Color.FromArgb(255, System.Drawing.Color.FromArgb(datos.Dato2))

        Else
            ' The colours cycle every five tiles by position: 0 to fr_Zoom4, 1 to fr_Zoom3, 2 to
            ' fr_Zoom2, 3 to fr_Zoom1, 4 to the panel's own colour. For example, Cont 6 gives 6
            ' Mod 5 = 1, which is fr_Zoom3.
            objetopanel_Secc_Mto_aux.ColorBoton = obtnerColorSeccionDefecto(i Mod 5)
        End If

        objetopanel_Secc_Mto_aux.AlineacionTextoLabel = ContentAlignment.MiddleCenter
        objetopanel_Secc_Mto_aux.ColorLetraLabel = lblTitulo.ForeColor
        objetopanel_Secc_Mto_aux.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
        objetopanel_Secc_Mto_aux.FuenteTextoBoton = New Font("SketchBlock", tamLetra, FontStyle.Regular)
        objetopanel_Secc_Mto_aux.TextoBoton = datos.Dato1
        objetopanel_Secc_Mto_aux.ColorMarcoBoton = ColorMarcoBoton
        objetopanel_Secc_Mto_aux.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        ' The whole DatosServicio travels with the tile in Valor.
        objetopanel_Secc_Mto_aux.Valor = datos

        Return objetopanel_Secc_Mto_aux
    End Function

    ''' <summary>
    ''' Any value outside 0 to 3 falls through to panelSeccionesMto's background colour.
    ''' </summary>
    Private Function obtnerColorSeccionDefecto(ByVal i As Integer) As Color
        Select Case i
            Case 0
                Return fr_Zoom4.BackColor
            Case 1
                Return fr_Zoom3.BackColor
            Case 2
                Return fr_Zoom2.BackColor
            Case 3
                Return fr_Zoom1.BackColor
        End Select

        Return panelSeccionesMto.BackColor
    End Function

End Class
