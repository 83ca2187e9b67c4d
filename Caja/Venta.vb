' Venta groups database helpers for a sale. The constructor reads one row to set a branch code and
' a temporary flag, which GenerarDeuda later passes to its local insert. Most counter functions
' read a stored last-used number, write it back plus one, and return the value they read. The
' invoice and sale counters do this between SalesGlobals calls that wait for, delete and re-insert
' a lookup record. Other functions compute tax, total a client's debt, check an invoice for
' pending debt and shift the sale date.
Imports App
Imports Utilidades

Partial Public Class Venta

    ''' <summary>
    ''' Empty unless the constructor's marker column equals one of two specific values, in which
    ''' case it is copied from another column of the same row.
    ''' </summary>
    Dim BranchCode As String = ""
    ''' <summary>
    ''' Starts from a constant and may be overwritten by the constructor; GenerarDeuda passes it to
    ''' Insert_BD_Local together with BranchCode.
    ''' </summary>
    Dim IsTemporary As Boolean = NumericConstants.GetInt32(43652) <> 0

    ''' <summary>
    ''' Only the first row is read. If there is no row, both fields keep their initial values. The
    ''' three checks below are independent, so a non-empty marker that matches neither value also
    ''' leaves both fields at their initial values.
    ''' </summary>
    Sub New(ByVal bd As ConexionBD)

        Dim ReadInstancia As OleDb.OleDbDataReader
        ReadInstancia = bd.ConsultaBD(StringTable.GetString(70125))
        If ReadInstancia.Read Then
            If IsDBNull(ReadInstancia(StringTable.GetString(70218))) Then
                IsTemporary = NumericConstants.GetInt32(43656) <> 0
                BranchCode = ""
            Else
                If ReadInstancia(StringTable.GetString(70218)) = "" Then
                    IsTemporary = NumericConstants.GetInt32(43664) <> 0
                    BranchCode = ""
                End If
                If ReadInstancia(StringTable.GetString(70218)) = StringTable.GetString(7681) Then
                    IsTemporary = NumericConstants.GetInt32(43672) <> 0
                    BranchCode = ReadInstancia(StringTable.GetString(70241))
                End If
                If ReadInstancia(StringTable.GetString(70218)) = StringTable.GetString(8579) Then
                    IsTemporary = NumericConstants.GetInt32(43680) <> 0
                    BranchCode = ReadInstancia(StringTable.GetString(70241))
                End If
            End If
        End If
        ReadInstancia.Close()

    End Sub

    ''' <summary>
    ''' Returns the stored number before the increment: a stored 57 returns 57 and leaves 58.
    ''' EsBoleta only chooses which counter row is read. The lookup record that is waited for,
    ''' deleted and re-inserted is the same in both cases.
    ''' </summary>
    Function ObtenerNumFacReal(ByVal bd As ConexionBD, ByVal EsBoleta As Boolean) As Long
        ' The wait and delete happen before the read and update, and the insert at the end comes
        ' after them. Returning early between these steps would leave the lookup record deleted.
        SalesGlobals.WaitForLookupRow(bd, StringTable.GetString(19347))
        SalesGlobals.DeleteLookupRecord(bd, StringTable.GetString(19347))
        Dim resul As Long = 1
        Dim tablaFac As String = StringTable.GetString(19347)
        If EsBoleta Then
            tablaFac = StringTable.GetString(19381)
        End If
        ' The row key is closed with a literal quote. tablaFac always comes from the string table,
        ' never from a caller.
        Dim ConReal As OleDb.OleDbDataReader = bd.ConsultaBD(StringTable.GetString(84879) & tablaFac & "'")
        If ConReal.Read Then

            resul = ConReal(StringTable.GetString(72782))
            bd.GrabacionBD(StringTable.GetString(84974) & (resul + 1) & StringTable.GetString(85045) & tablaFac & "'")
        Else
            ' When no counter row exists yet, one is created holding 2, so this call returns 1 and
            ' the next call returns 2.
            Dim insmaes As Integer = bd.GrabacionBD(StringTable.GetString(85080) & tablaFac & StringTable.GetString(85187) & (resul + 1) & " )")
        End If
        ConReal.Close()
        SalesGlobals.InsertLookupRecord(bd, StringTable.GetString(19347))

        Return resul
    End Function

    ''' <summary>
    ''' Read-only: nothing is incremented. Returns 1 when there is no row or the value is null.
    ''' </summary>
    Function ObtenerUltimoNumFacReal(ByVal bd As ConexionBD) As Long
        Dim resul As Long = 1
        Dim ConReal As OleDb.OleDbDataReader = bd.ConsultaBD(StringTable.GetString(85192))
        If ConReal.Read Then
            resul = IIf(IsDBNull(ConReal(StringTable.GetString(10165))), 1, ConReal(StringTable.GetString(10165)))
        End If
        ConReal.Close()
        Return resul
    End Function

    ''' <summary>
    ''' Same guarded pattern as ObtenerNumFacReal, but nothing is inserted when the row is missing.
    ''' In that case every call returns 1 and nothing is written.
    ''' </summary>
    Function ObtenerNumVenta(ByVal bd As ConexionBD) As Long
        SalesGlobals.WaitForLookupRow(bd, StringTable.GetString(84164))
        SalesGlobals.DeleteLookupRecord(bd, StringTable.GetString(84164))
        Dim resul As Long = 1
        Dim Cona As OleDb.OleDbDataReader = bd.ConsultaBD(StringTable.GetString(85293))
        If Cona.Read Then
            resul = Cona(StringTable.GetString(72782))
            Dim UpdateMaes As Integer = bd.GrabacionBD(StringTable.GetString(84974) & (resul + 1) & StringTable.GetString(85400))
        End If
        Cona.Close()
        SalesGlobals.InsertLookupRecord(bd, StringTable.GetString(84164))
        Return resul
    End Function

    ''' <summary>
    ''' Returns the current date and time, possibly moved by a constant number of days. The period's
    ''' start and end hours come from the instalacion row matching identificador, whose quotes are
    ''' doubled. They default to 10 and 17 when the row or a column is missing. Example: start 22,
    ''' end 6, now 03:00. Since 22 &gt; 6 and 3 &lt; 6, the date is shifted. With the defaults it is
    ''' never shifted.
    ''' </summary>
    Function AsignarDiaVenta(ByVal bd As ConexionBD, ByVal identificador As String) As Date
        Dim ult_apuntes As String
        Dim manianaini As Integer = 10
        Dim manianafin As Integer = 17
        Dim horainst As Date = Date.Now
        Dim horainstHour As Integer = Date.Now.Hour
        ult_apuntes = "SELECT fini_maniana,ffinman FROM instalacion WHERE fecha='" & Replace(identificador, "'", "''") & "'"
        Dim dataInstala As OleDb.OleDbDataReader = bd.ConsultaBD(ult_apuntes)
        If dataInstala.Read Then
            If IsDBNull(dataInstala("fini_maniana")) = False Then
                manianaini = CDate(dataInstala("fini_maniana")).Hour
            End If
            If IsDBNull(dataInstala("ffinman")) = False Then
                manianafin = CDate(dataInstala("ffinman")).Hour
            End If
        End If
        dataInstala.Close()

        ' Only hours are compared, so minutes in the stored times are ignored.
        If manianaini > manianafin Then
            If (horainstHour < manianafin) Then
                horainst = horainst.AddDays(NumericConstants.GetDouble(40316))
            End If
        End If
        Return horainst
    End Function

    ''' <summary>
    ''' Read, then increment, then return the old value, with no lookup guard. If the row is
    ''' missing, it returns 1 and writes nothing.
    ''' </summary>
    Function ObtenerNumBono(ByVal bd As ConexionBD) As Long
        Dim resul As Long = 1
        Dim con As OleDb.OleDbDataReader = bd.ConsultaBD(" SELECT ultnumbono from valores_maestros")
        If con.Read Then
            resul = con(StringTable.GetString(72782))
            bd.GrabacionBD(StringTable.GetString(85738) & (resul + 1) & StringTable.GetString(85811))
        End If
        con.Close()
        Return resul
    End Function

    ''' <summary>
    ''' When tax is included, the tax is extracted from a gross amount as base minus base divided by
    ''' (constant plus rate over a constant). Otherwise it is added on top as base times rate over a
    ''' constant. Either result is rounded to a constant number of decimals.
    ''' </summary>
    Function ObtenerValorImpuesto(ByVal impuestoIncluido As Boolean, ByVal base As Double, ByVal tipoImpuesto As Double) As Double
        Dim resul As Double = 0
        If impuestoIncluido Then
            resul = base - (base / (NumericConstants.GetDouble(40340) + tipoImpuesto / NumericConstants.GetDouble(40348)))
        Else
            resul = base * (tipoImpuesto / NumericConstants.GetDouble(40356))
        End If
        resul = Math.Round(resul, NumericConstants.GetInt32(40364))
        Return resul
    End Function

    ''' <summary>
    ''' Takes the flag from the first datosfiscales row; with no row, the initial constant is
    ''' returned.
    ''' </summary>
    Function ObtenerImpuestoIncluido(ByVal bd As ConexionBD) As Boolean
        Dim resul As Boolean = NumericConstants.GetInt32(40368) <> 0
        Dim con As OleDb.OleDbDataReader = bd.ConsultaBD(" Select impincido from datosfiscales")
        If con.Read Then
            resul = con(StringTable.GetString(85907))
        End If
        con.Close()
        Return resul
    End Function

    Function ObtenerNumPagoCuenta(ByVal bd As ConexionBD) As Long
        Dim resul As Long = 1
        Dim con As OleDb.OleDbDataReader = bd.ConsultaBD(" SELECT ultnumcuenta from valores_maestros")
        If con.Read Then
            resul = con(StringTable.GetString(72782))
            bd.GrabacionBD(StringTable.GetString(85738) & (resul + 1) & StringTable.GetString(86033))
        End If
        con.Close()
        Return resul
    End Function
    ''' <summary>
    ''' valorDeuda is ByRef and is assigned only when the first query returns a row; otherwise it
    ''' keeps the caller's value. Payments are subtracted only when that total exceeds a threshold.
    ''' The final comparison with another threshold decides the returned flag.
    ''' </summary>
    Function TieneDeuda(ByVal bd As ConexionBD, ByVal codcliente As Long, ByRef valorDeuda As Double) As Boolean
        Dim resul As Boolean = NumericConstants.GetInt32(40380) <> 0
        Dim con As OleDb.OleDbDataReader = bd.ConsultaBD(" SELECT sum(valores_cuenta.Cantidad) as suma from valores_cuenta,cuenta" & " where ((valores_cuenta.codcli=" & codcliente & StringTable.GetString(86236))
        If con.Read Then
            ' A null sum (no matching rows) becomes a constant, not an error.
            valorDeuda = IIf(IsDBNull(con(StringTable.GetString(86267))), NumericConstants.GetInt32(40384), con(StringTable.GetString(86267)))
        End If
        con.Close()
        If valorDeuda > NumericConstants.GetDouble(40388) Then
            con = bd.ConsultaBD(" SELECT sum(valores_cuenta.Cantidad) as suma_pagos from valores_cuenta,cuenta" & " where ((valores_cuenta.codcli=" & codcliente & StringTable.GetString(86542))
            If con.Read Then
                Dim pago As Double = IIf(IsDBNull(con(StringTable.GetString(86267))), NumericConstants.GetInt32(40396), con(StringTable.GetString(86267)))
                valorDeuda = valorDeuda - pago
            End If
            con.Close()
        End If
        If valorDeuda > NumericConstants.GetDouble(40400) Then
            resul = NumericConstants.GetInt32(40408) <> 0
        End If
        Return resul
    End Function

    ''' <summary>
    ''' The returned flag depends only on whether the query yields a row. It takes one constant when
    ''' a row exists and another when none does.
    ''' </summary>
    Function FacturaTieneDeuda(ByVal bd As ConexionBD, ByVal numFactura As Long) As Boolean
        Dim resul As Boolean = NumericConstants.GetInt32(40412) <> 0
        Dim sumpago As Double = NumericConstants.GetDouble(40416)
        Dim numcuentapago As Long = NumericConstants.GetInt32(40424)
        Dim conPendiente As OleDb.OleDbDataReader = bd.ConsultaBD(StringTable.GetString(86575) & numFactura & StringTable.GetString(86702))
        If conPendiente.Read Then
            sumpago = IIf(IsDBNull(conPendiente.Item(StringTable.GetString(11814))), NumericConstants.GetInt32(40428), conPendiente.Item(StringTable.GetString(11814)))
            numcuentapago = IIf(IsDBNull(conPendiente.Item(StringTable.GetString(86739))), NumericConstants.GetInt32(40432), conPendiente.Item(StringTable.GetString(86739)))
            resul = NumericConstants.GetInt32(40436) <> 0
        End If
        conPendiente.Close()
        Return resul
    End Function


    ''' <summary>
    ''' The account number is consumed before the invoice is read, so the counter still advances
    ''' even when the invoice is missing and nothing is inserted.
    ''' </summary>
    Sub GenerarDeuda(ByVal bd As ConexionBD, ByVal numfac As Long, ByVal deuda As Double, ByVal esBoleta As Boolean)
        Dim numCuenta As Long = ObtenerNumPagoCuenta(bd)
        Dim camposFac As String
        Dim valoresFac As String
        Dim reader As OleDb.OleDbDataReader = bd.ConsultaBD(StringTable.GetString(3736) & numfac)
        If reader.Read Then
            camposFac = ""
            ' The value list is built from alternating string-table prefixes and values, each
            ' followed by the same separator string. Invoice fields come from the reader row.
            valoresFac = StringTable.GetString(86756) & numCuenta & StringTable.GetString(5479)
            valoresFac = valoresFac & StringTable.GetString(86775) & numfac & StringTable.GetString(5479)
            valoresFac = valoresFac & StringTable.GetString(86800) & reader(StringTable.GetString(3829)) & StringTable.GetString(5479)
            valoresFac = valoresFac & StringTable.GetString(11949) & deuda & StringTable.GetString(5479)
            valoresFac = valoresFac & StringTable.GetString(12010) & reader(StringTable.GetString(86817)) & StringTable.GetString(5479)
            valoresFac = valoresFac & StringTable.GetString(86838)
            valoresFac = valoresFac & StringTable.GetString(11930) & reader(StringTable.GetString(86857)) & StringTable.GetString(5479)
            ' camposFac is always empty at this point.
            valoresFac = valoresFac & StringTable.GetString(86888) & camposFac & StringTable.GetString(5479)
            valoresFac = valoresFac & StringTable.GetString(86917) & esBoleta & StringTable.GetString(5479)
            ' BranchCode and IsTemporary come from the constructor's read, so a Venta built
            ' against a different row routes this insert differently.
            bd.Insert_BD_Local(StringTable.GetString(86952), valoresFac, BranchCode, IsTemporary, "")
        End If
        reader.Close()
    End Sub


    ''' <summary>
    ''' Same read, increment and return-old pattern as ObtenerNumBono, applied to the credit-note
    ''' counter column.
    ''' </summary>
    Function ObtenerNumAbono(ByVal bd As ConexionBD) As Long
        Dim resul As Long = 1
        Dim con As OleDb.OleDbDataReader = bd.ConsultaBD(" SELECT ultnumabono from valores_maestros")
        If con.Read Then
            resul = con(StringTable.GetString(72782))
            bd.GrabacionBD(StringTable.GetString(85738) & (resul + 1) & StringTable.GetString(87088))
        End If
        con.Close()
        Return resul
    End Function
End Class
