Option Strict Off
Imports Utilidades
Imports App

Partial Public Class Venta

#Region "DataGrid"

    ''' <summary>
    ''' Turns one grid row into a column-list text and writes it through the ConexionBD object it is
    ''' given: an insert when localbd is True, otherwise an update matched on the rate and one cell.
    ''' The text starts with SalesGlobals.DefaultRate. Each cell value is then appended after its
    ''' label string, and the same separator string follows every value. After either write,
    ''' VentaYaCerrada is checked and may raise an incident through GenerarIncidencia that quotes
    ''' the row's cleaned cell 2574 and its cell 483.
    ''' </summary>
    Private Sub WriteSaleRow(ByVal BD As ConexionBD, ByVal row As DataGridViewRow, ByVal localbd As Boolean)
        Dim sql As String = ""
        ' The rate goes first, so every row written in this call carries the same DefaultRate.
        sql = StringTable.GetString(5454) & CStr(SalesGlobals.DefaultRate) & StringTable.GetString(5479)
        sql = sql & StringTable.GetString(5482) & row.Cells(StringTable.GetString(2551)).Value & StringTable.GetString(5479)
        ' Only when cell 2935 equals this particular string is cell 2574 cleaned with Replace.
        ' Start, count and compare mode come from NumericConstants. In every other case the raw
        ' value is written.
        If row.Cells(StringTable.GetString(2935)).Value = StringTable.GetString(3958) Then
            sql = sql & StringTable.GetString(5497) & Replace(CStr(row.Cells(StringTable.GetString(2574)).Value), StringTable.GetString(3963), "", NumericConstants.GetValue(40864), NumericConstants.GetValue(40868), CType(NumericConstants.GetValue(40872), CompareMethod)) & StringTable.GetString(5479)
        Else
            sql = sql & StringTable.GetString(5497) & row.Cells(StringTable.GetString(2574)).Value & StringTable.GetString(5479)
        End If
        sql = sql & StringTable.GetString(87390) & row.Cells(StringTable.GetString(2692)).Value & StringTable.GetString(5479)
        ' CDbl followed by CStr reformats the value using the current culture. A cell that CDbl
        ' cannot convert, such as an empty string, throws here, before anything reaches the
        ' database.
        sql = sql & StringTable.GetString(5537) & CStr(CDbl(row.Cells(StringTable.GetString(2719)).Value)) & StringTable.GetString(5479)
        sql = sql & StringTable.GetString(87426) & CStr(CDbl(row.Cells(StringTable.GetString(483)).Value)) & StringTable.GetString(5479)
        sql = sql & StringTable.GetString(5596) & CStr(CDbl(row.Cells(StringTable.GetString(2630)).Value)) & StringTable.GetString(5479)
        sql = sql & StringTable.GetString(5617) & CStr(CDbl(row.Cells(StringTable.GetString(2597)).Value)) & StringTable.GetString(5479)
        sql = sql & StringTable.GetString(5642) & CStr(CDbl(row.Cells(StringTable.GetString(2840)).Value)) & StringTable.GetString(5479)
        sql = sql & StringTable.GetString(5661) & row.Cells(StringTable.GetString(2867)).Value & StringTable.GetString(5479)
        sql = sql & StringTable.GetString(5688) & row.Cells(StringTable.GetString(1410)).Value & StringTable.GetString(5479)
        sql = sql & StringTable.GetString(5705) & row.Cells(StringTable.GetString(2902)).Value & StringTable.GetString(5479)
        ' Option Strict Off makes this comparison late-bound. IIf evaluates both branches, so cell
        ' 2659 is always read even when the empty string is chosen.
        sql = sql & StringTable.GetString(5730) & IIf(row.Cells(StringTable.GetString(2902)).Value = NumericConstants.GetValue(40876), "", row.Cells(StringTable.GetString(2659)).Value) & StringTable.GetString(5479)
        sql = sql & StringTable.GetString(5761) & row.Cells(StringTable.GetString(2935)).Value & StringTable.GetString(5479)
        sql = sql & StringTable.GetString(87656) & CStr(CDbl(row.Cells(StringTable.GetString(2997)).Value)) & StringTable.GetString(5479)
        sql = sql & StringTable.GetString(5809) & row.Cells(StringTable.GetString(3028)).Value & StringTable.GetString(5479)
        sql = sql & StringTable.GetString(5840) & row.Cells(StringTable.GetString(2966)).Value & StringTable.GetString(5479)
        ' Cell 3100 is written here and also forms part of the update condition, so changing its
        ' key affects both places.
        sql = sql & StringTable.GetString(5863) & row.Cells(StringTable.GetString(3100)).Value & StringTable.GetString(5479)
        sql = sql & StringTable.GetString(91790) & row.Cells(StringTable.GetString(2279)).Value & StringTable.GetString(5479)
        ' These four fixed strings close the text and depend on no row data.
        sql = sql & StringTable.GetString(5878)
        sql = sql & StringTable.GetString(5905)
        sql = sql & StringTable.GetString(5948)
        sql = sql & StringTable.GetString(5971)

        ' The caller's flag alone picks insert or update; the row itself is not consulted.
        If localbd Then
            BD.Insert_BD_Local(StringTable.GetString(6008), sql, BranchCode, IsTemporary, "")
            ' Id starts from a constant, is handed to VentaYaCerrada, and then appears in the
            ' incident text.
            Dim Id As Long = NumericConstants.GetValue(40884)
            ' The check runs after the write, so the row is already stored when an incident is
            ' raised.
            If VentaYaCerrada(BD, SalesGlobals.DefaultRate, Id) Then
                BD.GenerarIncidencia(StringTable.GetString(88159), StringTable.GetString(88190) & CStr(Id), "", "", CStr(NumericConstants.GetValue(40888)), CLng(row.Cells(StringTable.GetString(2902)).Value), CStr(StringTable.GetString(88219) & CStr(Id) & StringTable.GetString(91837) & Replace(CStr(row.Cells(StringTable.GetString(2574)).Value), StringTable.GetString(3963), "", NumericConstants.GetValue(40912), NumericConstants.GetValue(40916), CType(NumericConstants.GetValue(40920), CompareMethod)) & StringTable.GetString(91910) & row.Cells(StringTable.GetString(483)).Value))
            End If
        Else
            ' The update condition is built from DefaultRate and cell 3100, joined by a fixed
            ' string.
            BD.Update_BD_Local(StringTable.GetString(6008), sql, BranchCode, IsTemporary, CStr(StringTable.GetString(22662) & CStr(SalesGlobals.DefaultRate) & StringTable.GetString(87361) & row.Cells(StringTable.GetString(3100)).Value), NumericConstants.GetValue(40928) <> 0, "", "", "", CLng(NumericConstants.GetValue(40932)))
            Dim IdCerrada As Long = NumericConstants.GetValue(40936)
            If VentaYaCerrada(BD, SalesGlobals.DefaultRate, IdCerrada) Then
                ' This matches the insert branch's incident, except that the middle string is
                ' 91965 instead of 91837.
                BD.GenerarIncidencia(StringTable.GetString(88159), StringTable.GetString(88190) & CStr(IdCerrada), "", "", CStr(NumericConstants.GetValue(40940)), CLng(row.Cells(StringTable.GetString(2902)).Value), CStr(StringTable.GetString(88219) & CStr(IdCerrada) & StringTable.GetString(91965) & Replace(CStr(row.Cells(StringTable.GetString(2574)).Value), StringTable.GetString(3963), "", NumericConstants.GetValue(40964), NumericConstants.GetValue(40968), CType(NumericConstants.GetValue(40972), CompareMethod)) & StringTable.GetString(91910) & row.Cells(StringTable.GetString(483)).Value))
            End If
        End If
    End Sub

#End Region

End Class
