' Methods of the partial Venta class that recompute a sale credit's amount and keep pack service
' lines in step with sales. RecalcularTotalVenta reads one abonos_venta row, works out the amount
' to collect, writes it back and shows it in a text box. ActualizarDetalleVenta and
' ActualizarDetallePack mark service rows as served, then each runs its own pack-closing check:
' comprobarSiCierraPack when ExisteDetallePack finds a row, ActualizarPackCerrado when
' EstaPackCerrado finds none. The two insert methods build the same value string, insert it, then
' call a different follow-up save.
#Region "Imports"

Imports System.Data.OleDb
Imports App

#End Region

Partial Public Class Venta

#Region "Métodos"

    ''' <summary>
    ''' Actualiza el saldo a recoger en caja hasta dicho abono
    ''' </summary>
    Private Sub RecalcularTotalVenta(bd As Utilidades.ConexionBD, _
                                     idabono As Long, _
                                     tbRecoger As TextBox)

        ' idabono is a Long, so only a number can enter the query text.
        Dim consulta As String = "SELECT * FROM abonos_venta WHERE codigo=" & idabono
        Dim datos As OleDbDataReader = bd.ConsultaBD(consulta)

        ' When no row matches, nothing is written and the text box keeps its old value; the reader
        ' is still closed below.
        If datos.Read() Then

            'Calculamos el saldo a recoger
            Dim intFallido As Double = 0
            Dim intPromesa As Double = 0

            ' A null column counts as 0, so a null _6000 value with 25.5 in _6008 gives 0 and
            ' 25.5.
            If IsDBNull(datos.Item(ds._6000_campo)) = False Then
                intFallido = datos.Item(ds._6000_campo)
            End If

            If IsDBNull(datos.Item(ds._6008_campo)) = False Then
                intPromesa = datos.Item(ds._6008_campo)
            End If

            ' With RoundTotals on, the _6008 amount is added into the total: 10 and 5 give 15,
            ' which is stored in _6000 while _6008 keeps 5.
            If SalesGlobals.RoundTotals = True Then
                intFallido += intPromesa
            End If

            Dim where As String = ""

            ' Builds a field=value list with SepValores() after each pair; _578 and _584 are
            ' written back unchanged, or as 0 when null.
            where = ds._6000_campo & "=" & intFallido & SepValores()
            where = where & ds._6008_campo & "=" & intPromesa & SepValores()
            where = where & ds._578_campo & "=" & IIf(IsDBNull(datos.Item(ds._578_campo)), 0, datos.Item(ds._578_campo)) & SepValores()
            where = where & ds._584_campo & "=" & IIf(IsDBNull(datos.Item(ds._584_campo)), 0, datos.Item(ds._584_campo)) & SepValores()

            ' Writes the list to table _4012 on the row selected by _120_campo followed by
            ' idabono.
            bd.Update_BD_Local( _
                ds._4012_tabla, _
                where, _
                "", _
                False, _
                ds._120_campo & idabono, _
                False, _
                "", "", "", 0)

            ' Tag keeps the raw Double, and Text shows it with SalesGlobals.TaxPercent as the
            ' number of decimal places, a leading zero, a minus sign rather than parentheses, and
            ' digit grouping.
            tbRecoger.Tag = intFallido
            tbRecoger.Text = FormatNumber(intFallido, SalesGlobals.TaxPercent, TriState.True, TriState.False, TriState.True)

        End If
        datos.Close()

    End Sub

    ''' <summary>
    ''' Obtiene una lista con los códigos de pack asociados a un registro de ventas
    ''' </summary>
    Private Function ObtenerCodigosDetalle(bd As Utilidades.ConexionBD, _
                                           codventa As Long, _
                                           codventapack As Long, _
                                           referencia As String) As List(Of Long)

        Dim lista As New List(Of Long)

        ' Filters on sale code, pack sale code and reference; doubling single quotes keeps a
        ' reference such as O'Neil inside its string literal.
        Dim consulta As String = _
            "SELECT DISTINCT * FROM pack_ventas WHERE " & _
            ds._5918_campo & "=" & codventa & " AND " & _
            ds._5919_campo & "=" & codventapack & " AND " & _
            ds._4646_campo & "='" & Replace(referencia, "'", "''") & "'"

        Dim datos As OleDbDataReader = bd.ConsultaBD(consulta)

        ' Collects the _120 code of each matching row; the list is empty when nothing matches.
        While datos.Read()
            lista.Add(datos.Item(ds._120_campo))
        End While
        datos.Close()

        Return lista

    End Function

    ''' <summary>
    ''' Pone a 1 los servicios asociados al tipo de pack
    ''' </summary>
    Private Sub ActualizarDetalleVenta(bd As Utilidades.ConexionBD, _
                                       codigodetallepack As String, _
                                       codigopack As Long, _
                                       factura As Long)

        'Poner a servido = 1 en marcados_agenda los registros asociados a la línea del pack
        Dim where As String = ds._5479_campo & "=1"
        where += ""

        ' Sets _5479 to 1 on _4148 rows for this pack, detail line and invoice, and quotes in the
        ' detail code are doubled before it goes into the filter.
        bd.Update_BD_Local( _
            ds._4148_tabla, _
            where, _
            SalesGlobals.Comment, _
            SalesGlobals.UseRemoteSync, _
            ds._5926_campo & "=" & codigopack & " AND " & ds._5927_campo & "=" & Replace(codigodetallepack, "'", "''") & " AND " & ds._5897_campo & "=" & factura, _
            False, _
            "", "", "", 0)

        'A continuación debemos ver si cerramos el pack contratado
        comprobarSiCierraPack(bd, codigopack, factura)

    End Sub

    ''' <summary>
    ''' Sets _7030 to 1 on _10000 rows for the pack and invoice, but only once ExisteDetallePack
    ''' finds a matching packs_servicios row; this is the only public method here.
    ''' </summary>
    Public Sub comprobarSiCierraPack(bd As Utilidades.ConexionBD, codigopack As Long, factura As Long)

        If ExisteDetallePack(bd, codigopack, factura) = True Then

            Dim where = ds._7030_campo & "=1"

            bd.Update_BD_Local(
                ds._10000_tabla, _
                where, _
                SalesGlobals.Comment, _
                SalesGlobals.UseRemoteSync, _
                ds._5926_campo & "=" & codigopack & " AND " & ds._5897_campo & "=" & factura, _
                False, _
                "", "", "", 0)

        End If

    End Sub

    Private Function ExisteDetallePack(bd As Utilidades.ConexionBD, codigopack As Long, factura As Long) As Boolean

        ' Starts False; the integers 0 and 1 convert to False and True, so any row read makes it
        ' True.
        Dim existe As Boolean = 0

        Dim consulta = _
            "SELECT * FROM packs_servicios WHERE " & _
            ds._7026_campo & "=" & codigopack & " AND " & _
            ds._7030_campo & "=" & factura & ""

        Dim datos As OleDbDataReader = bd.ConsultaBD(consulta)

        If datos.Read() Then
            existe = 1
        End If
        datos.Close()

        Return existe

    End Function

    ''' <summary>
    ''' Marca un servicio asociado a un pack como servido
    ''' </summary>
    Private Sub ActualizarDetallePack(bd As Utilidades.ConexionBD, _
                                      codigodetallepack As Long, _
                                      codigopack As Long, _
                                      factura As Long)

        'Poner a servido = 1 en marcados_agenda los registros asociados a la línea del pack
        Dim where As String = ds._5479_campo & "=1"
        where += ""

        ' Same update as ActualizarDetalleVenta, except that the detail code is a Long and is used
        ' as it is.
        bd.Update_BD_Local( _
            ds._4148_tabla, _
            where, _
            SalesGlobals.Comment, _
            SalesGlobals.UseRemoteSync, _
            ds._5926_campo & "=" & codigopack & " AND " & ds._5927_campo & "=" & codigodetallepack & " AND " & ds._5897_campo & "=" & factura, _
            False, _
            "", "", "", 0)

        'A continuación debemos ver si cerramos el pack contratado
        ActualizarPackCerrado(bd, codigopack, factura)

    End Sub

    ''' <summary>
    ''' Unlike comprobarSiCierraPack, this writes _7030=1 to table _4148 and depends on
    ''' EstaPackCerrado.
    ''' </summary>
    Private Sub ActualizarPackCerrado(bd As Utilidades.ConexionBD, codigopack As Long, factura As Long)

        If EstaPackCerrado(codigopack, factura) = True Then

            Dim where = ds._7030_campo & "=1"

            bd.Update_BD_Local(
                ds._4148_tabla, _
                where, _
                SalesGlobals.Comment, _
                SalesGlobals.UseRemoteSync, _
                ds._5926_campo & "=" & codigopack & " AND " & ds._5897_campo & "=" & factura, _
                False, _
                "", "", "", 0)

        End If

    End Sub

    Private Function EstaPackCerrado(codigopack As Long, factura As Long) As Boolean

        ' Starts True and turns False as soon as a matching marcados_agenda row exists, so any row
        ' left for the pack keeps it open. The query uses SalesGlobals.Database rather than the bd
        ' passed to the caller.
        Dim cerrado As Boolean = 1

        Dim consulta As String = _
            "SELECT * FROM marcados_agenda WHERE " & _
            ds._4646_campo & "=" & codigopack & " AND " & _
            ds._7030_campo & "=" & factura & ""

        Dim datos As OleDbDataReader = SalesGlobals.Database.ConsultaBD(consulta)

        If datos.Read() Then
            cerrado = 0
        End If
        datos.Close()

        Return cerrado

    End Function

    Private Sub InsertarDetallePackLocal(bd As Utilidades.ConexionBD, _
                                         codigopack As Long, _
                                         codigoservicio As Long, _
                                         cantidad As Long)

        ' Value string: pack code, _5926=service code, then quantity, each followed by
        ' SepValores().
        Dim sql As String = "" & codigopack & SepValores()
        sql = sql & ds._5926_campo & "=" & codigoservicio & SepValores()
        sql += ""
        sql = sql & "" & cantidad & SepValores()

        bd.Insert_BD_Local( _
            "", _
            sql, _
            SalesGlobals.Comment, _
            SalesGlobals.UseRemoteSync, _
            "")

        ' Runs only after the insert call returns, with the same pack and service codes.
        SaveServiceDetails(bd, codigopack, codigoservicio)

    End Sub

    Private Sub InsertarDetallePackServidor(bd As Utilidades.ConexionBD, _
                                            codigopack As Long, _
                                            codigoservicio As Long, _
                                            cantidad As Long)

        ' Built exactly as in InsertarDetallePackLocal; the only difference between the two
        ' methods is the GuardarDetalleVentaPackServ call after the insert.
        Dim sql As String = "" & codigopack & SepValores()
        sql = sql & ds._5926_campo & "=" & codigoservicio & SepValores()
        sql += ""
        sql = sql & "" & cantidad & SepValores()

        bd.Insert_BD_Local( _
            "", _
            sql, _
            SalesGlobals.Comment, _
            SalesGlobals.UseRemoteSync, _
            "")

        GuardarDetalleVentaPackServ(bd, codigopack, codigoservicio)

    End Sub

#End Region

End Class
