Imports App

Partial Public Class Venta

    ''' <summary>
    ''' Graba en la BD el Detalle de un Abono
    ''' </summary>
    Public Sub GrabarDetalle_Abono(ByVal bd As Utilidades.ConexionBD, ByVal numAbono As Long, _
                                   ByVal NumFactura As Long, ByVal numFacturaReal As Long, _
                                   ByVal esBoleta As Boolean)
        Dim ultPagoId As Long = ObtenerNumeroMaximo(bd, numAbono, esBoleta)
        Dim comando As String = ""
        Dim nCanje As Integer
        Dim nSaldo As Integer
        Dim valores As String = ""
        Dim consulta As String
        Dim lector As OleDb.OleDbDataReader
        Dim unidad As Object

        consulta = StringTable.Get(102940) & NumFactura
        lector = bd.ConsultaBD(consulta)
        Do While lector.Read

            'Valores que van a grabarse
            valores = StringTable.Get(5454) & CStr(numFacturaReal) & StringTable.Get(5479)
            valores = valores & StringTable.Get(103053) & CStr(numAbono) & StringTable.Get(5479)

            valores = valores & StringTable.Get(5482) & lector(StringTable.Get(3945)) & StringTable.Get(5479)
            valores = valores & StringTable.Get(5497) & lector(StringTable.Get(370)) & StringTable.Get(5479)
            valores = valores & StringTable.Get(87390) & -lector(StringTable.Get(87409)) & StringTable.Get(5479)
            valores = valores & StringTable.Get(87426) & -lector(StringTable.Get(483)) & StringTable.Get(5479)
            valores = valores & StringTable.Get(87441) & lector(StringTable.Get(87462)) & StringTable.Get(5479)
            valores = valores & StringTable.Get(87481) & lector(StringTable.Get(913)) & StringTable.Get(5479)
            valores = valores & StringTable.Get(5617) & lector(StringTable.Get(87498)) & StringTable.Get(5479)
            valores = valores & StringTable.Get(87521) & IIf(lector(StringTable.Get(965)) = NumericConstants.Get(43384), NumericConstants.Get(43392), NumericConstants.Get(43396)) & StringTable.Get(5479)
            valores = valores & StringTable.Get(87536) & IIf(lector(StringTable.Get(2767)) = NumericConstants.Get(43400), NumericConstants.Get(43408), NumericConstants.Get(43412)) & StringTable.Get(5479)
            valores = valores & StringTable.Get(87567) & IIf(lector(StringTable.Get(1163)) = NumericConstants.Get(43416), NumericConstants.Get(43424), NumericConstants.Get(43428)) & StringTable.Get(5479)
            valores = valores & StringTable.Get(87578) & IIf(IsDBNull(lector(StringTable.Get(87595))), StringTable.Get(4641), lector(StringTable.Get(87595))) & StringTable.Get(5479)
            valores = valores & StringTable.Get(87610) & lector(StringTable.Get(1354)) & StringTable.Get(5479)
            valores = valores & StringTable.Get(87629) & lector(StringTable.Get(1477)) & StringTable.Get(5479)
            valores = valores & StringTable.Get(5705) & lector(StringTable.Get(40218)) & StringTable.Get(5479)
            valores = valores & StringTable.Get(5730) & lector(StringTable.Get(4008)) & StringTable.Get(5479)
            valores = valores & StringTable.Get(5761) & lector(StringTable.Get(1675)) & StringTable.Get(5479)
            valores = valores & StringTable.Get(87656) & lector(StringTable.Get(1921)) & StringTable.Get(5479)
            valores = valores & StringTable.Get(5809) & lector(StringTable.Get(2006)) & StringTable.Get(5479)
            valores = valores & StringTable.Get(87679) & lector(StringTable.Get(1760)) & StringTable.Get(5479)

            If (lector(StringTable.Get(1675)) = StringTable.Get(8599)) Then
                Dim campos As String
                campos = ""
                campos = ""
                campos = campos & StringTable.Get(103074) & (GetTotalAmount(bd, CStr(lector(StringTable.Get(3945)))) + -lector(StringTable.Get(87409))) & StringTable.Get(5479)
                campos = campos & StringTable.Get(96300) & (GetTaxAmount(bd, CStr(lector(StringTable.Get(3945)))) + -lector(StringTable.Get(87409))) & StringTable.Get(5479)
                bd.Update_BD_Local(StringTable.Get(62273), campos, BranchCode, _
                                   IsTemporary, _
                                   StringTable.Get(96313) & lector(StringTable.Get(3945)), _
                                   NumericConstants.Get(43436) <> 0, "", "", "", NumericConstants.Get(43440))

                comando = ""
                comando = comando & StringTable.Get(96332) & lector(StringTable.Get(3945)) & StringTable.Get(5479)
                comando = comando & StringTable.Get(96347) & lector(StringTable.Get(370)) & StringTable.Get(5479)
                comando = comando & StringTable.Get(96362) & -lector(StringTable.Get(87409)) & StringTable.Get(5479)
                comando = comando & StringTable.Get(12010) & DateTime.Now.ToShortDateString() & StringTable.Get(5479)
                comando = comando & StringTable.Get(96381) & CStr(numFacturaReal) & StringTable.Get(5479)
                comando &= StringTable.Get(103091)
                comando &= StringTable.Get(103106)
                bd.Insert_BD_Local(StringTable.Get(96426), comando, BranchCode, _
                                   IsTemporary, "")
            End If

            Dim actualizaPago As Boolean = NumericConstants.Get(43444) <> 0
            Dim codMod As String = ""
            If (lector(StringTable.Get(1675)) = StringTable.Get(64974) _
                Or lector(StringTable.Get(1675)) = StringTable.Get(41738)) Then

                actualizaPago = NumericConstants.Get(43456) <> 0
                codMod = StringTable.Get(7681)
                If (lector(StringTable.Get(1675)) = StringTable.Get(41738)) Then codMod = StringTable.Get(7641)
            End If

            If (actualizaPago) Then
                Dim idBono As Long = NumericConstants.Get(43464)
                If Not BonoActivo(bd, CLng(lector(StringTable.Get(3945))), ultPagoId, codMod, _
                                  idBono, nCanje, nSaldo) Then
                    comando = StringTable.Get(86838)
                    bd.Update_BD_Local(StringTable.Get(99535), comando, StringTable.Get(1853), IsTemporary, _
                                       StringTable.Get(99564) & CStr(idBono), _
                                       NumericConstants.Get(43468) <> 0, "", "", "", NumericConstants.Get(43472))
                End If

                For unidad = NumericConstants.Get(43476) To lector(StringTable.Get(87409)) Step NumericConstants.Get(43480)
                    RegistrarHistorialVenta(bd, idBono, numAbono)
                Next unidad

            End If

            bd.Insert_BD_Local(StringTable.Get(103145), valores, BranchCode, _
                               IsTemporary, "")
        Loop
        lector.Close()
    End Sub
End Class
