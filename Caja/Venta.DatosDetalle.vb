' Loads the line items of one sale from Detalle_Venta into a DataGridView and counts the rows of
' Venta. ObtenerDatosDetalle adds one grid row per detail record and copies its columns into
' same-named cells. For records whose Estado is 0, it replaces the Descuento cell with a summary
' of matching Detalle_Cuenta_Corriente rows. Each method closes the OleDbDataReader that
' bd.ConsultaBD returns.
Imports System.Data.OleDb
Imports Utilidades.ConexionBD
Imports Utilidades.Fechas
Imports Utilidades.Cadenas
Imports System.Drawing.Printing
Imports PanelTactil
Imports Utilidades.ValidacionTexto

Partial Public Class Venta

#Region "Métodos"

    Public Sub ObtenerDatosDetalle(ByVal bd As Utilidades.ConexionBD, ByVal NumVenta As Long, ByVal grid As DataGridView)
        ' NumVenta is a Long, so concatenating it into the SQL cannot introduce quote characters.
        Dim consulta As String = "select * from Detalle_Venta Where NumVenta=" & NumVenta & ";"
        Dim dr As OleDbDataReader = bd.ConsultaBD(consulta)
        While dr.Read()
            grid.Rows.Add()
            ' Rows.Add returns nothing here, so the new row is located as the last index of the
            ' grid's row collection.
            Dim ultimoidx As Integer = grid.Rows.Count - 1
            grid.Rows(ultimoidx).Cells("Cantidad").Value = dr("Cantidad")
            ' When ArtCodigo is empty, the description gets the "-Otro-" prefix; otherwise
            ' DescOtro is shown unchanged.
            grid.Rows(ultimoidx).Cells("Descripcion").Value = IIf(dr("ArtCodigo") = "", "-Otro-" & dr("DescOtro"), dr("DescOtro"))
            grid.Rows(ultimoidx).Cells("unitario").Value = dr("Precio")
            grid.Rows(ultimoidx).Cells("Descuento").Value = dr("Descuento")
            grid.Rows(ultimoidx).Cells("iva").Value = dr("Iva")
            grid.Rows(ultimoidx).Cells("Importe").Value = dr("Importe")
            grid.Rows(ultimoidx).Cells("NumVenta").Value = NumVenta
            grid.Rows(ultimoidx).Cells("Concepto").Value = dr("Concepto")
            grid.Rows(ultimoidx).Cells("Efectivo").Value = dr("Efectivo")
            grid.Rows(ultimoidx).Cells("Transferencia").Value = dr("Transferencia")
            grid.Rows(ultimoidx).Cells("Cheque").Value = dr("Cheque")
            grid.Rows(ultimoidx).Cells("Tarjeta").Value = dr("Tarjeta")
            grid.Rows(ultimoidx).Cells("Cuenta").Value = dr("Cuenta")
            grid.Rows(ultimoidx).Cells("TarjetaMonto").Value = dr("TarjetaMonto")
            grid.Rows(ultimoidx).Cells("TarjetaCupon").Value = dr("TarjetaCupon")
            grid.Rows(ultimoidx).Cells("T.Debito").Value = dr("T.Debito")
            grid.Rows(ultimoidx).Cells("Estado").Value = dr("Estado")
            grid.Rows(ultimoidx).Cells("ArtCodigo").Value = dr("ArtCodigo")
            grid.Rows(ultimoidx).Cells("Moneda").Value = dr("Moneda")
            grid.Rows(ultimoidx).Cells("IdDetalleVenta").Value = dr("IdDetalleVenta")

            grid.Rows(ultimoidx).Cells("NumeroVetIdVet").Value = dr("NumeroVetIdVet")
            grid.Rows(ultimoidx).Cells("NumeroVetIdPdc").Value = dr("NumeroVetIdPdc")
            grid.Rows(ultimoidx).Cells("IVADetalle").Value = dr("IVADetalle")
            grid.Rows(ultimoidx).Cells("FormaPago").Value = dr("FormaPago")

            grid.Rows(ultimoidx).Cells("Cantidad_Servicio").Value = dr("Cantidad_Servicio")


            ' For Estado 0 items, the Descuento cell is overwritten with a text summary built from
            ' the matching current-account entries.
            If (dr("Estado") = 0) Then
                Dim concep As String = ""
                ' Concepto and ArtCodigo are quoted into the SQL, with single quotes doubled so
                ' they stay inside the string literals.
                Dim consultaConceptosCuenta As String = "select det.Fecha_Cuenta,det.IdDetalleCuenta,det.Concepto,det.NumVenta,det.Efectivo,det.Transferencia,det.Cheque,det.Tarjeta,det.Cuenta,det.TarjetaMonto,det.TarjetaCupon,det.Debito,det.CreditoMonto,det.CreditoCupon,det.Moneda,det.Estado,det.FormaPago From Detalle_Cuenta_Corriente as det Where NumVenta =" & NumVenta & " and Concepto ='" & Replace(dr("Concepto").ToString(), "'", "''") & "' and ArtCodigo ='" & Replace(dr("ArtCodigo").ToString(), "'", "''") & "'"
                Dim drConceptosCuenta As OleDbDataReader = bd.ConsultaBD(consultaConceptosCuenta)
                While drConceptosCuenta.Read()
                    ' Each entry adds its concept and the first five characters of Fecha_Cuenta's
                    ' text, followed by a CRLF line break.
                    concep = concep & drConceptosCuenta("Concepto") & "  -  " & Mid(drConceptosCuenta("Fecha_Cuenta"), 1, 5) & vbCrLf
                End While
                drConceptosCuenta.Close()
                ' If the summary is longer than 15 characters, the first 10 characters and the
                ' last character are dropped. For example, 20 characters keep characters 11 to 19,
                ' which removes the final line feed.
                If (concep.Length > 15) Then
                    concep = Mid(concep, 11, concep.Length - 11)
                End If
                grid.Rows(ultimoidx).Cells("Descuento").Value = concep
            End If

        End While
        dr.Close()
    End Sub

    Public Function ObtenerCantidadVentasActivas(ByVal bd As Utilidades.ConexionBD) As Integer
        Dim Cantidad As Integer = 0
        Dim consulta As String = "SELECT Count(*) AS Cantidad FROM Venta"
        ' Only with remote access does the count exclude 'Anulada' sales and restrict to the
        ' branch in LastDocumentCode; otherwise every Venta row is counted.
        If (App.SalesGlobals.HasRemoteAccess = True) Then
            consulta = consulta & " WHERE Estado <> 'Anulada' and IdSucursal='" & Replace(App.SalesGlobals.LastDocumentCode, "'", "''") & "'"
        End If
        Dim dr As OleDbDataReader = bd.ConsultaBD(consulta)
        If (dr.Read()) Then
            ' If the reader returns no row, the method returns 0.
            Cantidad = dr("Cantidad")
        End If
        dr.Close()
        Return Cantidad
    End Function

#End Region

End Class
