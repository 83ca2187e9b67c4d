' Partial form logic for editing packs and services: it picks a section, checks required fields,
' picks a photo, splits commission percentages and closes the form when the licence check fails.
' The selected section code lives in lblSeccionSeleccionada.Tag, and "%" there means no section.
' Edit-driven handlers call ModoCambios only when both EjecutandoCodigo and clickSobreEstadoCuenta
' are True. The commission subpanel disables frHijo and hides fr_botones while open, and each of
' its exit paths re-enables both.
Imports System.Data.OleDb

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only passed through as the third argument of the numeric key filter.
    ''' </summary>
    Private paginas As Integer
    Private ConexionApp As Utilidades.ConexionBD
    ''' <summary>
    ''' Both this flag and clickSobreEstadoCuenta must be True before any handler here calls
    ''' ModoCambios.
    ''' </summary>
    Private EjecutandoCodigo As Boolean
    Private clickSobreEstadoCuenta As Boolean
    Private conComp As OleDbConnection
    Private _Redimensionador As Utilidades.Redimensionar
    Private rutaBDClientes As String
    Private rutavariables As String
    Private rutaBDConfiguracion As String
    Private rutaBDAnuladas As String

    ''' <summary>
    ''' A Nothing value clears the section and puts "%" in the Tag, which comprobarCampos rejects;
    ''' otherwise the Tag holds Dato5 and the Text shows Dato1.
    ''' </summary>
    Private Sub panelSecciones_Seleccion(sender As Object, e As Object)
        Dim objeto As New PanelTactil.ObjetoPanel
        objeto = CType(e, PanelTactil.ObjetoPanel)
        If objeto.Valor Is Nothing Then
            Me.lblSeccionSeleccionada.Text = ""
            Me.lblSeccionSeleccionada.Tag = "%"
        Else
            Dim seccion As DatosServicio = CType(objeto.Valor, DatosServicio)
            Me.lblSeccionSeleccionada.Tag = seccion.Dato5
            Me.lblSeccionSeleccionada.Text = seccion.Dato1
        End If
    End Sub

    ''' <summary>
    ''' Recuperar returns "%" when nothing was chosen, otherwise "code,name"; for "12,Corte"
    ''' codigoPack is "12" and nombrePack is "Corte". A name containing a comma keeps only the text
    ''' before it.
    ''' </summary>
    Private Sub Seleccionar_PackServicios(sender As Object, e As EventArgs) Handles cmdRecuperar.Click
        Dim cod As String
        Dim recuperar As New Recuperar.PackServicios
        cod = recuperar.Recuperar(ConexionOleDb)
        If cod <> "%" Then
            ' Runs before BuscarEnGrid, so the grid is searched only after this call.
            Me.MostrarPack_O_Servicios()
            Dim codigoPack As String = Split(cod, ",")(0)
            Dim nombrePack As String = Split(cod, ",")(1)
            Me.BuscarEnGrid(codigoPack, nombrePack, "IdServicio", "NombreServicio", Me.grid_PackServicios)
            Me.MostrarPackServicios()
        End If
    End Sub

    Private Sub chMostrarEnCaja_CheckedChanged(sender As Object, e As EventArgs) Handles chMostrarEnCaja.CheckedChanged
        If EjecutandoCodigo = True Then
            If clickSobreEstadoCuenta = True Then
                Me.ModoCambios()
            End If
        End If
    End Sub


    Private Sub bt_botonSig_Click(sender As Object, e As EventArgs) Handles bt_botonSig.Click
        ' Val reads an empty or non-numeric label as 0, so the first press from blank gives 1.
        Me.lblPos.Text = Val(Me.lblPos.Text) + 1
        bt_botonAnt.Visible = True

    End Sub

    Private Sub bt_botonAnt_Click(sender As Object, e As EventArgs) Handles bt_botonAnt.Click
        ' From 1 the label drops to 0 and the Previous button hides; each text change also fires
        ' lblPos_TextChanged.
        Me.lblPos.Text = Val(Me.lblPos.Text) - 1
        If Val(Me.lblPos.Text) < 1 Then
            Me.bt_botonAnt.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' One filter serves all four boxes; the character it returns replaces the typed key.
    ''' </summary>
    Private Sub txtSoloNumeros_KeyPress_1(sender As Object, e As KeyPressEventArgs) Handles txtSegundoImpuesto.KeyPress,
                                                                                 txtImpuesto.KeyPress,
                                                                                 txtPrecio.KeyPress,
                                                                                 txtPCent.KeyPress
        Dim comprobar As New Utilidades.Comprobaciones
        e.KeyChar = comprobar.textoNumerico(e.KeyChar, sender, paginas)
    End Sub

    Private Sub lblPos_TextChanged(sender As Object, e As EventArgs) Handles lblPos.TextChanged
        If EjecutandoCodigo = True Then
            If clickSobreEstadoCuenta = True Then
                Me.ModoCambios()
            End If
        End If
    End Sub

    Public Function obtenernomPackXCodigo(codigo As String) As String
        Dim nompack As String = ""
        ' Non-numeric codes return "" without querying, so only numeric text is concatenated into
        ' the SQL.
        If Not IsNumeric(codigo) Then
            Return nompack
        End If
        Dim consul As DataTableReader
        consul = ConexionBD_Principal.ConsultaBD_DataTableReader("select nombreArti  from articulos where codigoarti=" & codigo)
        ' Only the first matching row is read; no row leaves the result as "".
        If consul.Read = True Then
            nompack = consul.Item("nombreArti")
        End If
        Return nompack
    End Function

    ''' <summary>
    ''' Checks code, name, price, tax and section in that order. It stops at the first gap, shows
    ''' its message and focuses that box, except for the section, which has no box to focus. Only
    ''' length is tested, so a space passes.
    ''' </summary>
    Private Function comprobarCampos() As Boolean
        If Me.txtcodigo.Text.Length > 0 Then
            If Me.txtnombre.Text.Length > 0 Then
                If Me.txtPrecio.Text.Length > 0 Then
                    If Me.txtImpuesto.Text.Length > 0 Then
                        If Me.lblSeccionSeleccionada.Tag <> "%" Then
                            Return True
                        Else
                            MsgBox("Debe indicar una seccion", MsgBoxStyle.Critical, "Error")
                            Return False
                        End If
                    Else
                        MsgBox("Debe indicar un impuesto", MsgBoxStyle.Critical, "Error")
                        txtImpuesto.Focus()
                        Return False
                    End If
                Else
                    MsgBox("Debe indicar un precio", MsgBoxStyle.Critical, "Error")
                    txtPrecio.Focus()
                    Return False
                End If
            Else
                MsgBox("Debe indicar un nombre", MsgBoxStyle.Critical, "Error")
                txtnombre.Focus()
                Return False
            End If
        Else
            MsgBox("Debe indicar un código", MsgBoxStyle.Critical, "Error")
            txtcodigo.Focus()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same lookup as obtenernomPackXCodigo; the Object return type still carries a String, "" when
    ''' the code is non-numeric or not found.
    ''' </summary>
    Private Function comprobarSiExisteNomPack(cod As String) As Object
        Dim nombre As String = ""
        If Not IsNumeric(cod) Then
            Return nombre
        End If
        Dim consul As DataTableReader
        consul = ConexionBD_Principal.ConsultaBD_DataTableReader("select nombreArti from articulos where codigoArti=" & cod)
        If consul.Read = True Then
            nombre = consul.Item("nombreArti")
        End If
        Return nombre
    End Function


    Private Sub PicFoto_Click(sender As Object, e As EventArgs) Handles PicFoto.Click
        CambiarFoto()
    End Sub

    Private Sub CambiarFoto()
        Dim DialogoFoto As New OpenFileDialog
        Dim Ruta As String

        DialogoFoto.Title = "Seleccionar Archivo de Imagenes de los Servicios"
        DialogoFoto.InitialDirectory = Application.StartupPath
        DialogoFoto.Filter = "Archivos de Imagenes (jpg,bmp,gif) |*.jpg;*.bmp;*.gif"
        DialogoFoto.FilterIndex = 1
        DialogoFoto.RestoreDirectory = True
        ' Cancelling leaves the picture and its Tag unchanged and does not trigger change mode.
        If DialogoFoto.ShowDialog() = DialogResult.OK Then
            Ruta = DialogoFoto.FileName
            If Ruta.Length > 0 Then
                ' The chosen file path is kept in the Tag next to the loaded image.
                Me.PicFoto.Tag = Ruta
                Me.PicFoto.Load(Ruta)
                If EjecutandoCodigo = True Then
                    If clickSobreEstadoCuenta = True Then
                        Me.ModoCambios()
                    End If
                End If
            End If
        Else
            Exit Sub
        End If
    End Sub

    Private Sub cmdcomisiones_Click(sender As Object, e As EventArgs) Handles cmdcomisiones.Click
        Me.mostrarRepartoComisiones()
        If EjecutandoCodigo = True Then
            If clickSobreEstadoCuenta = True Then
                Me.ModoCambios()
            End If
        End If
    End Sub

    Public Sub mostrarRepartoComisiones()
        ' Adds the offsets of frHijo, Panel1 and Panel5 so the split panel sits exactly over
        ' Panel5 in frReparto's coordinates.
        Me.frReparto.Top = Me.frHijo.Top + Me.Panel1.Top + Me.Panel5.Top
        Me.frReparto.Left = Me.frHijo.Left + Me.Panel1.Left + Me.Panel5.Left
        Me.frReparto.Height = Me.Panel5.Height
        Me.frReparto.Width = Me.Panel5.Width
        Me.frReparto.Visible = True
        ' Disabling frHijo and hiding the buttons leaves only the split panel usable until Cancel
        ' or Accept restores both.
        Me.frHijo.Enabled = False
        Me.fr_botones.Visible = False
    End Sub

    Private Sub cmdCancelarReparto_Click(sender As Object, e As EventArgs) Handles cmdCancelarReparto.Click
        Me.frReparto.Visible = False
        Me.frHijo.Enabled = True
        Me.fr_botones.Visible = True
    End Sub


    Private Sub cmdAceptarReparto_Click(sender As Object, e As EventArgs) Handles cmdAceptarReparto.Click
        ' Commissions are reloaded only when guardar_datos returns True, but the panel closes
        ' either way.
        If Me.guardar_datos() = True Then
            Me.recuperar_comisiones()
        End If
        Me.frReparto.Visible = False
        Me.frHijo.Enabled = True
        Me.fr_botones.Visible = True
    End Sub

    Private Sub gridReparto_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridReparto.CellClick
        ' Header clicks report RowIndex -1 and are ignored.
        If e.RowIndex > -1 Then
            Me.lblnomServ.Text = Me.gridReparto.Rows(e.RowIndex).Cells("columnaNombre").Value
            Me.frPorcentaje.Visible = True
            Me.frPorcentaje.Top = Me.cmdCancelarReparto.Top
            Me.frPorcentaje.Left = -100
            Me.txtPCent.Text = ""
            Me.txtPCent.Focus()
        End If
    End Sub

    Private Sub cmdCancelarPcent_Click(sender As Object, e As EventArgs) Handles cmdCancelarPcent.Click
        Me.frPorcentaje.Visible = False
    End Sub

    Private Sub cmdAceptarPcent_Click(sender As Object, e As EventArgs) Handles cmdAceptarPcent.Click
        ' Marks the edited row manual, then gives the share of 100 not claimed by manual rows
        ' evenly to the untouched rows. With three rows and one set to 40, the other two get 60 /
        ' 2 = 30 each. When the manual rows reach 100 or more, the untouched rows get 0.
        Dim actual As Integer = Me.gridReparto.CurrentRow.Index
        Me.gridReparto.Rows(actual).Cells("columnaImporte").Value = FormatNumber(Me.txtPCent.Text, 2, TriState.False, TriState.False, TriState.True)
        ' The manual flag persists, so later edits keep earlier hand-entered values out of the
        ' even split.
        Me.gridReparto.Rows(actual).Cells("manual").Value = True
        Dim i As Integer
        Dim serviciosSinToque As Integer = 0
        Dim reparto As Double = 0
        Dim restoReparto As Double
        Dim repartoPorSer As Double

        'Obtenemos el reparto de comisiones y sealamos cuales son automaticas(manual=false)
        For i = 0 To Me.gridReparto.Rows.Count - 1
            If Me.gridReparto.Rows(i).Cells("manual").Value = False Then
                serviciosSinToque = serviciosSinToque + 1
            Else
                ' The formatted text in the cell is added back through an implicit conversion to
                ' Double.
                reparto = reparto + Me.gridReparto.Rows(i).Cells("columnaImporte").Value
            End If
        Next


        restoReparto = 100 - reparto
        repartoPorSer = 0
        If restoReparto > 0 And serviciosSinToque > 0 Then
            repartoPorSer = restoReparto / serviciosSinToque
        End If

        For i = 0 To Me.gridReparto.Rows.Count - 1
            If Me.gridReparto.Rows(i).Cells("manual").Value = False Then
                Me.gridReparto.Rows(i).Cells("columnaImporte").Value = FormatNumber(repartoPorSer, 2, TriState.False, TriState.False, TriState.True)
            End If
        Next
        Me.frPorcentaje.Visible = False
    End Sub

    Private Sub lblEjemploColor_Click(sender As Object, e As EventArgs) Handles lblEjemploColor.Click
        Me.elegirColor()
    End Sub

    Private Sub frm_Principal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' An expired licence shows the notice modally, then clears the shared instancia before
        ' closing, so no stale form is reused.
        If Me.comprobarCaducidadPrograma = True Then
            Dim modCaducado As New Avisos.frmModCaducado(ConexionOleDb, d10, d11, Redimen, d1p)
            modCaducado.ShowDialog()
            frm_Principal.instancia = Nothing
            Me.Close()
        End If
    End Sub

    Private Function comprobarCaducidadPrograma() As Boolean
        Dim UtilidadesVarias As New Utilidades.Utilidades1(ConexionBD_Principal, d10, d11, DatosBD, Application.StartupPath)
        Dim tipoLic As String
        Dim devolver As Boolean = False
        tipoLic = UtilidadesVarias.ObtenerTipoLic
        ' Licence type 1 returns True with no date check. Only Full_Caducada leads to
        ' ComprobarFechas, and any other type returns False. CDbl throws if the type text is not
        ' numeric.
        If CDbl(tipoLic) = 1 Then
            devolver = True
        Else
            If CDbl(tipoLic) = CDbl(Utilidades.Licencias.Full_Caducada) Then
                devolver = UtilidadesVarias.ComprobarFechas(CInt(tipoLic))
            End If
        End If
        Return devolver
    End Function

    ''' <summary>
    ''' Linear search: row i of the available grid is compared with each used row until the first
    ''' equal code. An empty used grid gives False.
    ''' </summary>
    Private Function comprobarServDispo_ServUtil(i As Integer) As Boolean
        Dim devolver As Boolean = False
        Dim contador As Integer = 0
        While devolver = False And contador < Me.grid_ServiciosUtilizados.Rows.Count
            If Me.grid_ServiciosDisponibles.Rows(i).Cells("columnaCodigo").Value = Me.grid_ServiciosUtilizados.Rows(contador).Cells("codigoArtiServicio").Value Then
                devolver = True
            Else
                contador = contador + 1
            End If
        End While
        Return devolver
    End Function

End Class
