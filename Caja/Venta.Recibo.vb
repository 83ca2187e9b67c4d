Imports System.Data.OleDb
Imports Utilidades.Funciones
Imports App
Partial Public Class Venta

    Private Sub InsertReceiptLocal(ByVal bd As Utilidades.ConexionBD, ByVal numero As Long, ByVal disco_num As String, ByVal usarConsultaAlterna As Boolean)
        Dim cadena As String
        Dim dr As OleDbDataReader
        Dim consulta As String = StringTable.GetString(102242) & numero
        If usarConsultaAlterna Then consulta = StringTable.GetString(102335) & numero
        dr = bd.ConsultaBD(consulta)
        If dr.Read Then
            cadena = StringTable.GetString(88564) & disco_num & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(23406) & dr(StringTable.GetString(53051)) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(88579) & dr(StringTable.GetString(26238)) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(99755) & IIf(IsDBNull(dr(StringTable.GetString(88607))), NumericConstants.GetValue(43248), dr(StringTable.GetString(88607))) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(99766) & IIf(IsDBNull(dr(StringTable.GetString(88639))), NumericConstants.GetValue(43252), dr(StringTable.GetString(88639))) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(88660) & dr(StringTable.GetString(639)) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(88679) & IIf(IsDBNull(dr(StringTable.GetString(88702))), NumericConstants.GetValue(43256), dr(StringTable.GetString(88702))) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(88723) & dr(StringTable.GetString(781)) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(5596) & IIf(IsDBNull(dr(StringTable.GetString(541))), NumericConstants.GetValue(43260), dr(StringTable.GetString(541))) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(11919) & Format(Date.Now, StringTable.GetString(102432)) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(88758) & dr(StringTable.GetString(88791)) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(87610) & dr(StringTable.GetString(1337)) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(5537) & dr(StringTable.GetString(898)) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(99961) & IIf(dr(StringTable.GetString(88965)) = NumericConstants.GetValue(43264), NumericConstants.GetValue(43272), NumericConstants.GetValue(43276)) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(12023) & dr(StringTable.GetString(71725)) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(100019) & IIf(dr(StringTable.GetString(89055)) = NumericConstants.GetValue(43280), NumericConstants.GetValue(43288), NumericConstants.GetValue(43292)) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(100034) & dr(StringTable.GetString(89091)) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(87656) & dr(StringTable.GetString(1921)) & StringTable.GetString(5479)
            cadena &= StringTable.GetString(5878)
            cadena &= StringTable.GetString(5971)
            cadena &= StringTable.GetString(94239)
            cadena &= StringTable.GetString(94254)
            cadena &= StringTable.GetString(94275)
            cadena &= StringTable.GetString(94415)
            Dim vacio As String = ""
            cadena = cadena & StringTable.GetString(94434) & vacio & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(94461) & vacio & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(94490) & vacio & StringTable.GetString(5479)
            cadena &= StringTable.GetString(94531)
            dr.Close()
            bd.Insert_BD_Local(StringTable.GetString(102443), cadena, BranchCode, IsTemporary, "")
        End If
        dr.Close()
    End Sub

    Private Sub InsertSaleHeaderLocal(ByVal bd As Utilidades.ConexionBD, ByVal numVentaOriginal As Long, ByVal numVentaNueva As Long, ByVal fecha As DateTime, ByVal sincronizado As Boolean)
        Dim dr As OleDbDataReader = bd.ConsultaBD(StringTable.GetString(102486) & numVentaOriginal)
        If dr.Read Then
            Dim cadena As String = StringTable.GetString(102579) & numVentaOriginal & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(102616) & numVentaNueva & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(102661) & dr(StringTable.GetString(53062)) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(99996) & dr(StringTable.GetString(55462)) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(102678) & dr(StringTable.GetString(67329)) & StringTable.GetString(5479)
            cadena = cadena & StringTable.GetString(86917) & sincronizado & StringTable.GetString(5479)
            dr.Close()
            bd.Insert_BD_Local(StringTable.GetString(102699), cadena, BranchCode, IsTemporary, "")
        End If
        dr.Close()
    End Sub

    Public Sub BorrarVentaTemporal(ByVal bd As Utilidades.ConexionBD, ByVal numVentaTemporal As Long, ByVal disco_num As String, ByVal EsBoleta As Boolean)
        ' Tanto para boleta como para factura

        AnularDetalle_Factura_Temp(bd, numVentaTemporal)
        AnularCabecera_Factura_Temp(bd, disco_num, numVentaTemporal)

        BorrarDetalle_Factura_Temp(bd, numVentaTemporal)
        BorrarCabecera_Factura_Temp(bd, numVentaTemporal)

        If VentaYaCerrada(bd, numVentaTemporal, 0) Then
        End If
    End Sub

    Public Function TieneEsteItemEnVentaCerrada(ByVal bd As Utilidades.ConexionBD, ByVal NumAbono As Long, ByVal item As Object, ByVal tipo_Item As String) As Boolean
        Dim resultado As Boolean = NumericConstants.GetValue(43328) <> 0
        Dim tabla As String = ""
        Dim linea As SalesGlobals.ProductLine
        Dim dr As OleDbDataReader

        Select Case tipo_Item
            Case StringTable.GetString(7681)
                tabla = StringTable.GetString(102732)
            Case StringTable.GetString(8599)
                tabla = StringTable.GetString(102749)
            Case StringTable.GetString(7641)
                tabla = StringTable.GetString(102756)
            Case StringTable.GetString(61066)
                tabla = StringTable.GetString(102775)
        End Select

        linea = CType(item, SalesGlobals.ProductLine)
        dr = bd.ConsultaBD(StringTable.GetString(102788) & NumAbono & StringTable.GetString(5094) & linea.Code & StringTable.GetString(102899) & tabla & StringTable.GetString(51468))
        If dr.Read Then resultado = NumericConstants.GetValue(43380) <> 0
        dr.Close()
        Return resultado
    End Function

End Class
