' Voids lines of a provisional sale invoice, one row at a time. For each matching row it logs the
' row's field values, returns units to stock for article and vaccine items, and raises urgent
' incidents if the sale is already closed. Option Compare Text makes the tipo_item string
' comparisons ignore case. The grid-row overload reads the line's keys from its cells and passes
' them to the main routine.
Option Compare Text

Imports Utilidades
Imports System.Data.OleDb

Partial Public Class Venta


    Public Sub AnularDetalle_Factura_Temp(ByVal bd As ConexionBD, ByVal NumFactura As Long, Optional ByVal codigo As Long = -1, Optional ByVal tipo_item As String = "", Optional ByVal codEmp As Long = -1, Optional ByVal linea As Integer = -1)
        Dim sLog As String
        Dim sSql As String = "SELECT * FROM d_venta_provisional WHERE num_factura=" & NumFactura
        Dim oRs As OleDb.OleDbDataReader

        ' The filter applies only when codigo is above -1, and then all four keys must match. With
        ' codigo left at -1, the other optional arguments are ignored and every line of the
        ' invoice is processed. Single quotes in tipo_item are doubled.
        If codigo > -1 Then sSql = sSql & " and codigo=" & codigo & " and tipo_item='" & Replace(tipo_item, "'", "''") & "' AND codEmp=" & codEmp & " and linea=" & linea

        oRs = bd.ConsultaBD(sSql)
        Do While oRs.Read()
            sLog = "num_factura=" & oRs.Item("num_factura") & "; "
            sLog = sLog & "codigo=" & oRs.Item("codigo") & "; "
            sLog = sLog & "cant=" & oRs.Item("cant") & "; "
            sLog = sLog & "rate=" & oRs.Item("rate") & "; "
            sLog = sLog & "articulo=" & oRs.Item("articulo") & "; "
            sLog = sLog & "dto=" & oRs.Item("dto") & "; "
            sLog = sLog & "pvpsindto=" & oRs.Item("pvpsindto") & "; "
            sLog = sLog & "pvpconiva=" & oRs.Item("pvpconiva") & "; "
            ' Any nonzero value is logged as 1. For example, -1 from a boolean column is written
            ' as 1.
            sLog = sLog & "Revisado=" & IIf(oRs.Item("Revisado") = 0, 0, 1) & "; "
            sLog = sLog & "PagoConTar=" & IIf(oRs.Item("PagoConTar") = 0, 0, 1) & "; "
            sLog = sLog & "Factura=" & IIf(oRs.Item("Factura") = 0, 0, 1) & "; "
            ' A null InfMov is logged as two quote characters, not left empty.
            sLog = sLog & "InfMov=" & IIf(IsDBNull(oRs.Item("InfMov")), "''", oRs.Item("InfMov")) & "; "
            sLog = sLog & "NumCliente=" & oRs.Item("NumCliente") & "; "
            sLog = sLog & "Sessid=" & oRs.Item("Sessid") & "; "
            sLog = sLog & "cod_especie=" & oRs.Item("cod_especie") & "; "
            sLog = sLog & "hora=" & oRs.Item("hora") & "; "
            sLog = sLog & "tipo_item=" & oRs.Item("tipo_item") & "; "
            sLog = sLog & "fecha=" & oRs.Item("fecha") & "; "
            sLog = sLog & "Linea=" & oRs.Item("Linea") & "; "
            sLog = sLog & "codEmp=" & oRs.Item("codEmp") & "; "
            Dim sHost As String = IIf(IsDBNull(oRs.Item("Host_Name")), "", oRs.Item("Host_Name"))

            ' The log entry is written for each row before its stock changes.
            bd.Insert_BD_Local("ANULAR DETALLE VENTA", sLog, sHost, False, "")

            'Restauramos los valores de stock
            If oRs.Item("tipo_item") = "AR" Then
                ' Stock goes up by the row's unidades column, not by cant, which is only logged.
                bd.GrabacionBD("UPDATE articulos SET stock=stock+" & oRs.Item("unidades") & " WHERE codigo=" & oRs.Item("codigo") & " AND codEmp=" & oRs.Item("codEmp"))
            End If
            If oRs.Item("tipo_item") = "VA" Then bd.GrabacionBD("UPDATE VacunasYAntip SET stock=stock+" & oRs.Item("unidades") & " WHERE codigo=" & oRs.Item("codigo") & " AND codEmp=" & oRs.Item("codEmp"))

            Dim numVenta As Long = Nothing
            ' The incidence text uses numVenta as it stands after VentaYaCerrada is called with
            ' it.
            If VentaYaCerrada(bd, NumFactura, numVenta) Then
                bd.GenerarIncidencia("ANULADO ITEM DE VENTA EN CAJA", "La factura de venta número " & numVenta, "", "", Utilidades.Incidencia.URGENTE_FAC, oRs.Item("cod_especie"), "Se ha anulado el detalle de la factura " & numVenta & ", con " & oRs.Item("cant") & " uds. de " & oRs.Item("articulo"))
                ' CI and VC items raise a second incidence on top of the general one above.
                If oRs.Item("tipo_item") = "CI" Or oRs.Item("tipo_item") = "VC" Then bd.GenerarIncidencia("ANULADO ITEM DE VENTA EN CAJA", "La factura de venta número " & numVenta, "", "", Utilidades.Incidencia.URGENTE_FAC, oRs.Item("cod_especie"), "Se ha anulado el detalle de la factura " & numVenta & ", que incluía vacuna o cirugía. Uds.: " & oRs.Item("cant"))
            End If
        Loop
        oRs.Close()

    End Sub

    Public Sub AnularDetalle_Factura_Temp(ByVal bd As ConexionBD, ByVal numFactura As Long, ByVal fila As Windows.Forms.DataGridViewRow)
        ' The cell values are converted implicitly to the Long, String and Integer parameters of
        ' the main routine.
        AnularDetalle_Factura_Temp(bd, numFactura, fila.Cells("sqlCodigo").Value, fila.Cells("sqlTipo_Item").Value, fila.Cells("sqlcodEmp").Value, fila.Cells("sqllinea").Value)
    End Sub
End Class
