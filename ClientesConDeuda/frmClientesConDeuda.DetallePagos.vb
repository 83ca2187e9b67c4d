' Handles the payment side of the debtor-clients form: printing a debt-collection ticket for a
' grid row, editing a payment detail in a modal window and refreshing the grids, closing the form
' when the license has expired, and opening HTML help. The printing path depends on the length of
' strNombreGestor. Two form-level fields carry the payment type and the pending amount into the
' ticket.
Imports Utilidades.Catalogo
Imports Utilidades

Partial Public Class frmClientesConDeuda
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Payment type code passed to the debt-collection ticket; read here as form-level state.
    ''' </summary>
    Dim lngCodTipoPago As Long
    ''' <summary>
    ''' Amount owed before this payment; the ticket receives it, and the typed payment is subtracted
    ''' from it to get the remaining debt.
    ''' </summary>
    Dim dblPendientePago As Double


    Private Sub MostrarVentanaCobro(ByVal dgvRow As DataGridViewRow)

        Dim bContinuar As Boolean = True


        ' This equality test and the greater-than test below use the same length, so at most one
        ' branch runs per call: either the printer notice or the ticket print.
        If (strNombreGestor.Length = Constantes.ConGestorKZ) Then

            bContinuar = True

            '   Mostramos el aviso de impresión del ticket
            Dim frmTicket As New Ticket.frmAvisoImpresora(miConexion, NumRegistro, RazonSocial, NombreEquipo, _
                                    Path_Ficheros, Idioma, Gestor, Usuario, False, _
                                    "Llamar", "NumRegistro", objAyuda)

            Dim DR As DialogResult = frmTicket.ShowDialog

            ' The cash in/out view opens only when the notice is accepted.
            If DR = DialogResult.OK Then
                VisualizarEntradaSalidaDinero()
                bContinuar = True
            End If

        End If

        ' bContinuar is True on every path, so this test depends only on the length.
        If bContinuar And strNombreGestor.Length > ConGestorKZ Then

            ' The row's Total cell, formatted with dgNumDecimales decimals, is the pending amount
            ' printed on the ticket.
            Dim nStrPendientePago As String = FormatNumber(dgvRow.Cells(msc_Total).Value, dgNumDecimales, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            Dim nStrCambio As String = FormatNumber(0, dgNumDecimales, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            Dim frmTicket As New Ticket.Imprimir(miConexion, ColSerieGrab, dgNumDecimales)
            ' The text is read as a Double and the difference becomes a String, e.g. 100 - "40"
            ' gives "60"; empty or non-numeric text counts as 0.
            Dim dblPagado As Double
            Double.TryParse(txtPendientePago.Text, dblPagado)
            Dim DblDeuda As String = dblPendientePago - dblPagado

            frmTicket.ImprimirTicketCobroDeuda(strNombreGestor, strCadenaImpresora, lngCodTipoPago, dblPendientePago, _
                DblDeuda, nStrPendientePago, txtPendientePago.Text, txt_Operario, txt_BARRA)

        End If


    End Sub


    Private Sub ModificarDetallePago(ByVal dgvRow As DataGridViewRow)
        Dim strSql As String = msc_CCatalogo & _
            NumRegistro & _
            RazonSocial & _
            msc_SelectWhere

        Dim rsAux As OleDb.OleDbDataReader = miConexion.ConsultaBD(strSql)
        ' Any row returned by the catalog query blocks editing: the reader is closed and the
        ' editor never opens.
        If rsAux.Read Then

            rsAux.Close()
            Exit Sub

        End If
        rsAux.Close()


        ' Screen position adds the offsets of the form, frHijo and frPagos plus 10px, e.g. Top 100
        ' + 50 + 20 + 10 = 180; height then runs to 30px above the form bottom: 100 + 600 - 180 -
        ' 30 = 490.
        Dim ptLoc As New Point(Left + frHijo.Left + frPagos.Left + 10, Top + frHijo.Top + frPagos.Top + 10)
        Dim szDime As New Size(frPagos.Width, Top + Height - ptLoc.Y - 30)
        Dim f As New ClientesConDeuda.frmModificarDetallePago(ptLoc, szDime, dgvRow)


        Dim df As DialogResult = f.ShowDialog()

        ' On OK the payments are reloaded, the buttons are set to the show-all state and the
        ' details are reloaded; on any other result nothing is refreshed.
        If df = DialogResult.OK Then
            CargarPagos()
            EstablecerEstadoBotones(cmdVerTodos, Enumerados.EstadoBotones.VerTodos)
            CargarDetallePagos()
        End If

    End Sub

    Private Sub frmClientesConDeuda_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' The form is closed whatever the expiry dialog returns.
        If LicenciaCaducada() Then

            Dim Frm As New Avisos.frmModCaducado(A.conexion, A.cDisco, A.cProcesador, A.Dimensiones, A.idioma_trad)
            Dim df As DialogResult = Frm.ShowDialog

            Me.Close()

        End If

    End Sub

    Private Function LicenciaCaducada() As Boolean
        Dim objUtilidades As New Utilidades.Utilidades1(miConexion, NumRegistro, RazonSocial, Idioma, Application.StartupPath)
        Dim strTipoLic As String = CStr(objUtilidades.ObtenerTipoLic())
        Dim bCaducada As Boolean = False

        ' License type 0 counts as not expired, type 1 defers to ComprobarFechas, and any other
        ' value counts as not expired; CDbl throws on non-numeric text.
        If CDbl(strTipoLic) = 0 Then
            bCaducada = False
        ElseIf CDbl(strTipoLic) = 1 Then
            bCaducada = objUtilidades.ComprobarFechas(CInt(strTipoLic))
        End If

        Return bCaducada
    End Function


    Private Sub cmd_Ayuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Ayuda.Click, cmdAyudaHtml.Click
        Dim Datos As String = ""

        ' Help text is cap.EnDesarrollo only for English and stays empty otherwise.
        If Idioma = txt_eng Then Datos = cap.EnDesarrollo

        ' The page name is the title lowercased with its spaces removed, e.g. "Clientes Con Deuda"
        ' gives "clientescondeuda.html" inside the Instrucciones_IxvoNor folder under the startup
        ' path.
        objAyuda.AbrirAyuda(Datos, Application.StartupPath & txt_BARRA & "Instrucciones_IxvoNor" & txt_BARRA & LCase(Replace(lblTitulo.Text, " ", "")) & ".html")

    End Sub

End Class
