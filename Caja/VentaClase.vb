' Copies a temporary sale row into the final sales or boleta table under its real invoice number,
' building the column list as one comma-separated "column = 'value'" string that is handed to
' bd.Insert_BD_Local. The closing date is chosen before the temporary row is read, and the same
' reader supplies every copied field through to the closing incident, so it is only closed at the
' end. A mixed payment also writes a cash row and a card row to the payments table, and a positive
' Centro_Coste value stamps today's date on the matching indebted-sales row. EscaparTextoSql
' doubles single quotes and backslashes in values embedded in these strings.
Imports Utilidades.ConfiguracionBD
Partial Public Class Venta

    ''' <summary>
    ''' Graba la cabecera de la venta a la que se ha hecho ANTES la consulta a internet para traer los datos.
    ''' </summary>
    ''' <param name="bd">Conexión a la BD</param>
    ''' <param name="identificador">Identificador de la empresa</param>
    ''' <param name="numFacReal">Num de la factura real</param>
    ''' <param name="NumVentaTemporal">Num de la venta temporal para coger el nombre del cliente</param>
    ''' <param name="fechaCaja">Fecha de la caja en caul se quiere cerrar o fecha</param>
    ''' <param name="observaciones">observaciones</param>
    ''' <param name="pagoValeDescuento">Pagado con Vale Descuento</param>
    ''' <param name="pagoTarjetaRegalo">Pagado con Tarjeta Regalo</param>
    Public Sub GrabarCabecera_Factura(ByVal bd As Utilidades.ConexionBD, ByVal identificador As String,
                                      ByVal numFacReal As Long, ByVal NumVentaTemporal As Long,
                                      ByVal FormaPago As String, ByVal pagaTarjeta As Double,
                                      ByVal ventayaCerrada As Boolean, ByVal AbonoVenta As Boolean,
                                      ByVal fechaCaja As DateTime, ByVal observaciones As String,
                                      ByVal pagoValeDescuento As Double, ByVal pagoTarjetaRegalo As Double, ByVal esBoleta As Boolean)

        ' Accumulates the "column = value" pairs, each one prefixed by ", " except the first, so
        ' the invoice number assignment must stay first.
        Dim insert_Concepto As String
        Dim lectorDatos As OleDb.OleDbDataReader
        Dim fechaReal As DateTime

        ' A closed sale always takes fechaCaja; an open one keeps fechaCaja only when it is after
        ' today, e.g. today the 10th and fechaCaja the 12th gives the 12th, while fechaCaja the
        ' 9th gives whatever AsignarDiaVenta returns.
        If ventayaCerrada Then
            If esBoleta Then
                fechaReal = fechaCaja 'Si la venta es Boleta se pone la fecha de la caja para que cuadre el efectivo.
            Else
                fechaReal = fechaCaja
            End If
        Else
            If fechaCaja.Date > Date.Now.Date Then
                fechaReal = fechaCaja ' Si es un prepago se noq ue se Cierra se pone la fecha con la que se quiere asentar
            Else
                fechaReal = AsignarDiaVenta(bd, identificador) 'Si es un prepago se pone el dia de la caja si es diferente al dia actual se pone la del dia actual
            End If
        End If

        ' NumVentaTemporal is a Long, so it goes into the WHERE unquoted; if no row matches,
        ' nothing is written and only the reader is closed.
        lectorDatos = bd.ConsultaBD([SELECT] + "* from " + TablaVentasTemporal + " WHERE " + CAMPO_Num_Factura + " = " & NumVentaTemporal)
        If lectorDatos.Read Then
            ' The real invoice number replaces the temporary one, so the final row is keyed by
            ' numFacReal.
            insert_Concepto = CAMPO_Num_Factura & " = " & numFacReal
            insert_Concepto = insert_Concepto & ", " & CAMPO_DNI & " = '" & EscaparTextoSql(lectorDatos(CAMPO_DNI)) & "'"
            insert_Concepto = insert_Concepto & ", " & CAMPO_Telefono & " = '" & EscaparTextoSql(lectorDatos(CAMPO_Telefono)) & "'"
            ' DBNull amounts are written as 0 so the quoted value is never empty.
            insert_Concepto = insert_Concepto & ", " & CAMPO_CantidadEntregada & " = '" & IIf(IsDBNull(lectorDatos(CAMPO_CantidadEntregada)), 0, lectorDatos(CAMPO_CantidadEntregada)) & "'"
            insert_Concepto = insert_Concepto & ", " & CAMPO_CantidadDevuelta & " = '" & IIf(IsDBNull(lectorDatos(CAMPO_CantidadDevuelta)), 0, lectorDatos(CAMPO_CantidadDevuelta)) & "'"
            insert_Concepto = insert_Concepto & ", " & Campo_Nombre & " = '" & EscaparTextoSql(lectorDatos(Campo_Nombre)) & "'"
            ' A missing landline is stored as 0, converted to text before escaping.
            insert_Concepto = insert_Concepto & ", " & CAMPO_Telefono_Fijo & " = '" & EscaparTextoSql(IIf(IsDBNull(lectorDatos(CAMPO_Telefono_Fijo)), 0, lectorDatos(CAMPO_Telefono_Fijo))) & "'"
            insert_Concepto = insert_Concepto & ", " & CAMPO_Total & " = '" & lectorDatos(CAMPO_Total) & "'"
            insert_Concepto = insert_Concepto & ", " & CAMPO_ValeDescuento & " = '" & IIf(IsDBNull(lectorDatos(CAMPO_ValeDescuento)), 0, lectorDatos(CAMPO_ValeDescuento)) & "'"
            ' The time is taken at the moment of writing, independent of fechaCaja or fechaReal.
            insert_Concepto = insert_Concepto & ", " & CAMPO_Hora & " = '" & System.DateTime.Now.ToShortTimeString & "'"
            insert_Concepto = insert_Concepto & ", " & Campo_IdCliente & " = '" & EscaparTextoSql(lectorDatos(Campo_IdCliente)) & "'"
            insert_Concepto = insert_Concepto & ", " & CAMPO_FORMA_PAGO & " = '" & EscaparTextoSql(FormaPago) & "'"
            insert_Concepto = insert_Concepto & ", " & CAMPO_FECHA_ENTREGADO & " = '" & EscaparTextoSql(lectorDatos(CAMPO_FECHA_ENTREGADO)) & "'"
            insert_Concepto = insert_Concepto & ", " & CAMPO_FECHA_DEVUELTO & " = '" & EscaparTextoSql(lectorDatos(CAMPO_FECHA_DEVUELTO)) & "'"

            ' Mixed payment splits the total, e.g. total 100, vale 10, gift card 5, card 30:
            ' importeEfectivo is 85 and the cash row records 55 while the card row records 30.
            If FormaPago = PAGO_MIXTO Then
                ' CDbl fails if the temporary row's total is DBNull or not numeric.
                Dim importeEfectivo As Double = CDbl(lectorDatos(CAMPO_Total)) - pagoValeDescuento - pagoTarjetaRegalo
                Dim insert_Pago As String = CAMPO_FORMA_PAGO & " = '" & PAGO_EFECTIVO & "'"
                insert_Pago = insert_Pago & ", " & CAMPO_Num_Factura & " = '" & numFacReal & "'"
                ' FormatNumber uses App.SalesGlobals.TaxPercent as the number of decimal digits,
                ' keeps a leading zero, shows negatives with a minus sign and omits thousands
                ' separators.
                insert_Pago = insert_Pago & ", " & CAMPO_Importe & " = '" & FormatNumber(importeEfectivo - pagaTarjeta, App.SalesGlobals.TaxPercent, TriState.True, TriState.False, TriState.False) & "'"
                bd.Insert_BD_Local(TablaPagosVenta, insert_Pago, App.SalesGlobals.Comment, App.SalesGlobals.UseRemoteSync, "")
                insert_Pago = CAMPO_FORMA_PAGO & " = '" & PAGO_TARJETA & "'"
                insert_Pago = insert_Pago & ", " & CAMPO_Num_Factura & " = '" & numFacReal & "'"
                ' The card amount is written without FormatNumber, so it uses the default
                ' conversion of the Double.
                insert_Pago = insert_Pago & ", " & CAMPO_Importe & " = '" & pagaTarjeta & "'"
                bd.Insert_BD_Local(TablaPagosVenta, insert_Pago, App.SalesGlobals.Comment, App.SalesGlobals.UseRemoteSync, "")
            End If

            insert_Concepto = insert_Concepto & ", " & CAMPO_Pago_Vale_Descuento & " = '" & pagoValeDescuento & "'"
            insert_Concepto = insert_Concepto & ", " & CAMPO_Pago_Tarjeta_Regalo & " = '" & pagoTarjetaRegalo & "'"
            insert_Concepto = insert_Concepto & ", " & CAMPO_usu_cierre & " = '" & EscaparTextoSql(lectorDatos(Campo_usuario)) & "'"
            ' The closing flag is ACTIVADO_SI only when the temporary row's VentaEndeudada equals
            ' ACTIVADO, otherwise ACTIVADO_NO.
            insert_Concepto = insert_Concepto & ", " & CAMPO_Cierre & " = '" & IIf(lectorDatos(CAMPO_VentaEndeudada) = ACTIVADO, ACTIVADO_SI, ACTIVADO_NO) & "'"
            ' Only the date part is written, in the text form the current culture gives a Date.
            insert_Concepto = insert_Concepto & ", " & CAMPO_Fecha_Cierre & " = '" & fechaReal.Date & "'"
            insert_Concepto = insert_Concepto & ", " & CAMPO_Id_CentroCoste & " = '" & EscaparTextoSql(lectorDatos(CAMPO_Id_CentroCoste)) & "'"
            insert_Concepto = insert_Concepto & ", " & CAMPO_Caja_Despues_Medianoche & " = '" & IIf(lectorDatos(CAMPO_Caja_Despues_Medianoche) = ACTIVADO, ACTIVADO_SI, ACTIVADO_NO) & "'"
            insert_Concepto = insert_Concepto & ", " & CAMPO_FechaPago & " = '" & EscaparTextoSql(lectorDatos(CAMPO_FechaPago)) & "'"
            insert_Concepto = insert_Concepto & ", " & CAMPO_Direccion & " = '" & EscaparTextoSql(lectorDatos(CAMPO_Direccion)) & "'"
            ' Every new row is marked with Pagado 2, and Anulada and Enviada 0 just below.
            insert_Concepto += ", " & CAMPO_Pagado & " = '2'"
            insert_Concepto = insert_Concepto & ", " & CAMPO_Cliente_Varios & " = '" & EscaparTextoSql(IIf(IsDBNull(lectorDatos(CAMPO_Cliente_Varios)), 0, lectorDatos(CAMPO_Cliente_Varios))) & "'"
            insert_Concepto = insert_Concepto & ", " & CAMPO_Tarjeta_Regalo & " = '" & EscaparTextoSql(IIf(IsDBNull(lectorDatos(CAMPO_Tarjeta_Regalo)), 0, lectorDatos(CAMPO_Tarjeta_Regalo))) & "'"
            insert_Concepto = insert_Concepto & ", " & CAMPO_Provincia & " = '" & EscaparTextoSql(IIf(IsDBNull(lectorDatos(CAMPO_Provincia)), "", lectorDatos(CAMPO_Provincia))) & "'"
            insert_Concepto = insert_Concepto & ", " & CAMPO_PagoTarjeta & " = '" & IIf(IsDBNull(lectorDatos(CAMPO_PagoTarjeta)), 0, lectorDatos(CAMPO_PagoTarjeta)) & "'"
            insert_Concepto += ", " & CAMPO_Anulada & " = '0'"
            insert_Concepto += ", " & CAMPO_Enviada & " = '0'"
            ' Same escaping as EscaparTextoSql, applied inline to the observaciones parameter.
            observaciones = Replace(observaciones, "'", "''")
            observaciones = Replace(observaciones, "\", "\\")
            insert_Concepto = insert_Concepto & ", " & CAMPO_Observaciones & " = '" & observaciones & "'"

            ' A refund is marked by setting the concept to CONCEPTOABONO; otherwise no concept
            ' column is included.
            If AbonoVenta Then
                insert_Concepto += ", " & CAMPO_Concepto & " = '" & CONCEPTOABONO & "'"
            End If

            ' A positive Centro_Coste value selects the indebted-sales row whose IdCliente equals
            ' it for the same BranchCode, and that row's closing date is set to today, not to
            ' fechaReal.
            If lectorDatos(CAMPO_Centro_Coste) > 0 Then
                Dim sql_UP_ventaEndeudada As String
                sql_UP_ventaEndeudada = "UPDATE " & TablaVentasEndeudadas & " SET " & CAMPO_Fecha_Cierre & " = '" & Date.Now.Date & "'"

                bd.Update_BD_Local(
                   TablaVentasEndeudadas,
                   sql_UP_ventaEndeudada,
                   BranchCode,
                   IsTemporary,
                   CAMPO_IdCliente & " = " &
                   lectorDatos(CAMPO_Centro_Coste) & " and " &
                   CAMPO_Identificador & " = '" & BranchCode & "'",
                   False,
                   "",
                   "",
                   "",
                   0)
            End If

            ' esBoleta only changes the target table; the column string is identical for both.
            If esBoleta Then

                bd.Insert_BD_Local(TablaVentasBoleta,
                                   insert_Concepto,
                                   BranchCode,
                                   IsTemporary,
                                   "")
            Else
                bd.Insert_BD_Local(TablaVentas, insert_Concepto, BranchCode, IsTemporary, "")
            End If


            ' A closing date after today marks a prepayment, recorded as an incident whose text is
            ' the client name, then "¡", the invoice number and the date, closed by "¡".
            If fechaReal.Date > Date.Now.Date Then

                If esBoleta Then
                    ' CLng fails if the client id in the temporary row is null or not numeric.
                    bd.GenerarIncidencia(TablaVentasBoleta, CAMPO_Num_Factura & " = " & numFacReal, "", "", TIP0_PREPAGO, CLng(lectorDatos(Campo_IdCliente)),
                                         lectorDatos(Campo_Nombre) & "¡ " & numFacReal & " " & fechaReal.ToShortDateString & " ¡")
                Else
                    bd.GenerarIncidencia(TablaVentas, CAMPO_Num_Factura & " = " & numFacReal, "", "", TIP0_PREPAGO, CLng(lectorDatos(Campo_IdCliente)),
                                         lectorDatos(Campo_Nombre) & "¡ " & numFacReal & " " & fechaReal.ToShortDateString & " ¡")
                End If

            End If
        End If
        ' Closed only here because every step above still reads fields from the current row.
        lectorDatos.Close()
    End Sub

    ''' <summary>
    ''' Concatenating with "" turns Nothing into an empty string before escaping, e.g. O'Hara\B
    ''' becomes O''Hara\\B.
    ''' </summary>
    Private Shared Function EscaparTextoSql(ByVal valor As Object) As String
        Dim texto As String = "" & valor
        texto = Replace(texto, "'", "''")
        Return Replace(texto, "\", "\\")
    End Function

End Class
