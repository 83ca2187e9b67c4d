' Writes the line-item records that belong to a sale and manages prepaid bonuses (bonos) in the
' local database through ConexionBD. The service and pack savers each read the source rows for a
' code and insert one local row per source row, tagged with the invoice number and today's date.
' The three amount readers each return one column of a single-row query, with fallbacks for no row
' and for null. BonoActivo, GetBonusUsage, RegisterBonusUsage and DesactivarBono share usage
' counting: RegisterBonusUsage records a use and then lets DesactivarBono compare the contracted
' count with the new usage count. Every reader opened here is closed before its method returns
' normally.
Imports System.Data.OleDb
Imports App
Imports Utilidades

Partial Public Class Venta

    ''' <summary>
    ''' Inserts one local row for each row that the service lookup returns, so a service with three
    ''' component rows yields three inserts for the same invoice. Remote-sync behaviour comes from
    ''' SalesGlobals.
    ''' </summary>
    Private Sub SaveServiceDetails(ByVal bd As ConexionBD, ByVal numFactura As Long, ByVal codServicio As Long)
        Dim consulta As String
        Dim datos As OleDbDataReader = bd.ConsultaBD(StringTable.GetString(97634) & codServicio)

        While datos.Read
            ' Every field/value segment ends with the same separator string. Field order and
            ' separators must stay as Insert_BD_Local expects them.
            consulta = StringTable.GetString(21258) & numFactura & StringTable.GetString(5479)
            consulta = consulta & StringTable.GetString(96740) & codServicio & StringTable.GetString(5479)
            consulta = consulta & StringTable.GetString(97727) & datos(StringTable.GetString(27435)) & StringTable.GetString(5479)
            consulta = consulta & StringTable.GetString(97736) & datos(StringTable.GetString(97763)) & StringTable.GetString(5479)
            consulta &= StringTable.GetString(97786)
            ' ToShortDateString follows the current culture, so the stored date text depends on
            ' regional settings.
            consulta = consulta & StringTable.GetString(97811) & DateTime.Now.Date.ToShortDateString() & StringTable.GetString(5479)
            bd.Insert_BD_Local(StringTable.GetString(97840), consulta, SalesGlobals.Comment, SalesGlobals.UseRemoteSync, "")
        End While
        datos.Close()
    End Sub

    ''' <summary>
    ''' Does the same work as SaveServiceDetails, but it is keyed by pack code, takes one column
    ''' from each source row instead of two, and writes to a different local table.
    ''' </summary>
    Public Sub GuardarDetalleVentaPackServ(ByVal bd As ConexionBD, ByVal numFactura As Long, ByVal CodPack As Long)
        Dim consulta As String
        Dim datos As OleDbDataReader = bd.ConsultaBD(StringTable.GetString(97887) & CodPack)

        While datos.Read
            consulta = StringTable.GetString(21258) & numFactura & StringTable.GetString(5479)
            consulta = consulta & StringTable.GetString(96740) & CodPack & StringTable.GetString(5479)
            consulta = consulta & StringTable.GetString(97736) & datos(StringTable.GetString(26574)) & StringTable.GetString(5479)
            consulta &= StringTable.GetString(97786)
            consulta = consulta & StringTable.GetString(97811) & DateTime.Now.Date.ToShortDateString() & StringTable.GetString(5479)
            bd.Insert_BD_Local(StringTable.GetString(97980), consulta, SalesGlobals.Comment, SalesGlobals.UseRemoteSync, "")
        End While
        datos.Close()
    End Sub

    ''' <summary>
    ''' filtro is appended straight onto the query text, so the caller must supply a complete, valid
    ''' condition.
    ''' </summary>
    Private Function GetTotalAmount(ByVal bd As ConexionBD, ByVal filtro As String) As Double
        Dim resp As Double = NumericConstants.GetDouble(42496)
        Dim datos As OleDbDataReader = bd.ConsultaBD(StringTable.GetString(98039) & filtro)
        ' The result has three levels: the initial default when no row comes back, the integer
        ' constant converted by CDbl when the column is DBNull, and otherwise the column value
        ' itself.
        If datos.Read Then resp = CDbl(IIf(IsDBNull(datos(StringTable.GetString(98130))), NumericConstants.GetInt32(42504), datos(StringTable.GetString(98130))))
        datos.Close()
        Return resp
    End Function

    ''' <summary>
    ''' Uses the same single-row pattern as GetTotalAmount, with its own query, column and fallback
    ''' constants.
    ''' </summary>
    Private Function GetDiscountAmount(ByVal bd As ConexionBD, ByVal filtro As String) As Double
        Dim resp As Double = NumericConstants.GetDouble(42508)
        Dim datos As OleDbDataReader = bd.ConsultaBD(StringTable.GetString(98145) & filtro)
        If datos.Read Then resp = CDbl(IIf(IsDBNull(datos(StringTable.GetString(98234))), NumericConstants.GetInt32(42516), datos(StringTable.GetString(98234))))
        datos.Close()
        Return resp
    End Function

    ''' <summary>
    ''' Uses the same single-row pattern, but its key is a code appended to the query rather than a
    ''' filter.
    ''' </summary>
    Private Function GetTaxAmount(ByVal bd As ConexionBD, ByVal codigo As String) As Double
        Dim resp As Double = NumericConstants.GetDouble(42520)
        Dim datos As OleDbDataReader = bd.ConsultaBD(StringTable.GetString(98247) & codigo)
        If datos.Read Then resp = CDbl(IIf(IsDBNull(datos(StringTable.GetString(64209))), NumericConstants.GetInt32(42528), datos(StringTable.GetString(64209))))
        datos.Close()
        Return resp
    End Function

    ''' <summary>
    ''' Returns the preset result unless the client has a matching bonus whose contracted count
    ''' exceeds its recorded uses. The ByRef outputs are written only in that case; otherwise they
    ''' keep the caller's values.
    ''' </summary>
    Public Function BonoActivo(ByVal bd As ConexionBD, ByVal codItem As Long, ByVal codCliente As Long, ByVal tipo_item As String, ByRef numeroBono As Long, ByRef contratadas As Integer, ByRef utilizadas As Integer) As Boolean
        Dim resp As Boolean = NumericConstants.GetInt32(42532) <> 0
        Dim usadas As Integer = NumericConstants.GetInt32(42536)
        Dim consulta As String = ""
        Dim tabla As String = ""
        Dim campo As String = ""
        Dim formatoFecha As String = StringTable.GetString(12042)

        ' The date literal format depends on which provider text appears in the connection string,
        ' because different back ends parse date literals differently.
        If LCase(bd._conexion.ConnectionString).Contains(StringTable.GetString(6049)) Or LCase(bd._conexion.ConnectionString).Contains(StringTable.GetString(6058)) Then
            formatoFecha = StringTable.GetString(12063)
        End If

        If tipo_item <> StringTable.GetString(8599) Then
            Dim bonos As OleDbDataReader

            ' Two pairs of item types map to the same table and key field, so four type values
            ' lead to only two lookups.
            Select Case tipo_item
                Case StringTable.GetString(7681)
                    tabla = StringTable.GetString(26335)
                    campo = StringTable.GetString(61918)
                Case StringTable.GetString(7641)
                    tabla = StringTable.GetString(98334)
                    campo = StringTable.GetString(73429)
                Case StringTable.GetString(64974)
                    tabla = StringTable.GetString(26335)
                    campo = StringTable.GetString(61918)
                Case StringTable.GetString(41738)
                    tabla = StringTable.GetString(98334)
                    campo = StringTable.GetString(73429)
            End Select

            consulta = StringTable.GetString(98349) & campo & StringTable.GetString(98665) & tabla & StringTable.GetString(98704) & campo & StringTable.GetString(98709) & Format(DateTime.Now, formatoFecha) & StringTable.GetString(98943) & codCliente & StringTable.GetString(99012) & tabla & StringTable.GetString(99057) & codItem & StringTable.GetString(99064)
            bonos = bd.ConsultaBD(consulta)

            ' Only the first returned bonus is considered. For example, with 10 contracted and 9
            ' used it is active and utilizadas becomes 9; with 10 used it is not active.
            If bonos.Read Then
                usadas = GetBonusUsage(bd, CLng(bonos(StringTable.GetString(99143))))
                If bonos(StringTable.GetString(99158)) > usadas Then
                    numeroBono = CLng(bonos(StringTable.GetString(99143)))
                    contratadas = CInt(bonos(StringTable.GetString(99183)))
                    utilizadas = usadas
                    resp = NumericConstants.GetInt32(42640) <> 0
                End If
            End If
            bonos.Close()
        End If

        Return resp
    End Function

    ''' <summary>
    ''' Reads a stored usage count for the bonus. The initial default is returned when the query
    ''' yields no row.
    ''' </summary>
    Private Function GetBonusUsage(ByVal bd As ConexionBD, ByVal numBono As Long) As Integer
        Dim usadas As Integer = NumericConstants.GetInt32(42644)
        Dim datos As OleDbDataReader = bd.ConsultaBD(StringTable.GetString(99208) & numBono)
        If datos.Read Then usadas = CInt(datos(StringTable.GetString(56970)))
        datos.Close()
        Return usadas
    End Function

    ''' <summary>
    ''' The use is inserted before DesactivarBono runs so that the count it checks includes this
    ''' use. For example, with 5 contracted and 4 earlier uses, this insert brings the count to 5
    ''' and triggers deactivation.
    ''' </summary>
    Private Sub RegisterBonusUsage(ByVal bd As ConexionBD, ByVal numBono As Long, ByVal numFactura As Long)
        Dim consulta As String = StringTable.GetString(99335) & numBono & StringTable.GetString(5479)
        consulta = consulta & StringTable.GetString(99354) & DateTime.Now.Date & StringTable.GetString(5479)
        consulta = consulta & StringTable.GetString(11930) & numFactura & StringTable.GetString(5479)
        ' Unlike the detail savers, this insert passes BranchCode and IsTemporary rather than the
        ' SalesGlobals settings.
        bd.Insert_BD_Local(StringTable.GetString(99383), consulta, BranchCode, IsTemporary, "")
        DesactivarBono(bd, numBono)
    End Sub

    ''' <summary>
    ''' Deactivates the bonus only when the usage count exactly equals the contracted count. A count
    ''' above or below it leaves the bonus unchanged.
    ''' </summary>
    Public Sub DesactivarBono(ByVal bd As ConexionBD, ByVal NumBono As Long)
        Dim campos As String
        Dim consulta As String = StringTable.GetString(99408) & NumBono
        Dim datos As OleDbDataReader = bd.ConsultaBD(consulta)

        If datos.Read Then
            If datos(StringTable.GetString(99183)) = GetBonusUsage(bd, NumBono) Then
                campos = StringTable.GetString(22730)
                bd.Update_BD_Local(StringTable.GetString(99535), campos, StringTable.GetString(1853), IsTemporary, StringTable.GetString(99564) & NumBono, NumericConstants.GetInt32(42652) <> 0, "", "", "", NumericConstants.GetInt32(42656))
            End If
        End If
        datos.Close()
    End Sub

    ''' <summary>
    ''' Copies every detail row of the temporary sale NumVentaTemp to the real invoice number,
    ''' carrying five columns across from each row.
    ''' </summary>
    Public Sub GrabarDetalle_FacturaCompartida(ByVal bd As ConexionBD, ByVal numFacturaReal As Long, ByVal NumVentaTemp As Long, ByVal esBoleta As Boolean)
        Dim valores As String = ""
        Dim consulta As String = StringTable.GetString(94737) & NumVentaTemp
        Dim detalles As OleDbDataReader = bd.ConsultaBD(consulta)

        While detalles.Read
            valores = StringTable.GetString(21258) & numFacturaReal & StringTable.GetString(5479)
            valores = valores & StringTable.GetString(94934) & detalles(StringTable.GetString(96231)) & StringTable.GetString(5479)
            valores = valores & StringTable.GetString(99585) & detalles(StringTable.GetString(99610)) & StringTable.GetString(5479)
            valores = valores & StringTable.GetString(99633) & detalles(StringTable.GetString(99656)) & StringTable.GetString(5479)
            valores = valores & StringTable.GetString(95009) & detalles(StringTable.GetString(1675)) & StringTable.GetString(5479)
            valores = valores & StringTable.GetString(11949) & detalles(StringTable.GetString(11814)) & StringTable.GetString(5479)

            ' esBoleta decides which of two local tables receives the copied rows; both branches
            ' insert the same values.
            If esBoleta = (NumericConstants.GetInt32(42660) <> 0) Then
                bd.Insert_BD_Local(StringTable.GetString(99677), valores, BranchCode, IsTemporary, "")
            Else
                bd.Insert_BD_Local(StringTable.GetString(99714), valores, BranchCode, IsTemporary, "")
            End If
        End While
        detalles.Close()
    End Sub

End Class
