' Form helpers for stock: focusing the name box on show, single-row article lookups, numeric key
' filtering for the cost and price boxes, closing an inventory run, and two five-string record
' types. Each lookup builds its SQL by concatenation, reads the first row through
' _connection.ConsultaBD, turns a missing row or DBNull into 0 and closes the reader before
' returning. Closing an inventory writes a notice, closes the in-progress partial schedules,
' resets operators and then clears the form, in that order.
Imports Utilidades.ConversorSegundos
Imports Pedidos.Globales
Imports Utilidades.Comprobaciones

Partial Public Class frmStockBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shown is raised after the form is first displayed, so the name box is visible and can accept
    ''' the focus request; Focus returns False when it cannot.
    ''' </summary>
    Private Sub FocusNameField(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim focused As Boolean
        focused = Me.txtnombre.Focus()
    End Sub
    ''' <summary>
    ''' Despite the name, this returns the article's ART_Coste for the given code, or 0 when no
    ''' article matches or the cost is null.
    ''' </summary>
    Private Function GetAmountForRecord(ByVal code As Long) As Double
        Dim result As Double = 0.0
        Dim sql As String = "SELECT ART_Coste FROM GA_Articulos" & " WHERE ART_Codigo =" & code
        Dim dr As OleDb.OleDbDataReader
        dr = _connection.ConsultaBD(sql)
        If dr.Read Then
            ' IIf evaluates both branches, so dr.Item is read even when null; the Object result is
            ' then converted to Double on assignment.
            result = IIf(IsDBNull(dr.Item("ART_Coste")), 0, dr.Item("ART_Coste"))
        End If
        dr.Close()
        Return result
    End Function
    ''' <summary>
    ''' Returns the highest CLIA_PreFactura among client-article rows for the article. MAX over no
    ''' rows still yields one row holding NULL, so Read succeeds and the DBNull branch gives 0.
    ''' </summary>
    Private Function GetAmountForItem(ByVal itemId As Long) As Double
        Dim result As Double = 0.0
        Dim sql As String = "SELECT MAX (CLIA_PreFactura) as Unidades FROM GA_CLIENTEARTICULO WHERE ART_Codigo = " & itemId
        Dim dr As OleDb.OleDbDataReader
        dr = _connection.ConsultaBD(sql)
        If dr.Read Then
            result = IIf(IsDBNull(dr.Item("Unidades")), 0, dr.Item("Unidades"))
        End If
        dr.Close()
        Return result
    End Function
    Private Function GetFilteredAmount(ByVal itemId As Long, ByVal feature As String) As Double
        ' Sums CCLAC_Unidades for the article, client 1 and the given feature. Double quotes in
        ' the feature are doubled, so A"B is sent as "A""B".
        Dim sql As String = "SELECT SUM(CCLAC_Unidades) as Unidades FROM GA_ClienteArticuloCaracteristica WHERE " & "ART_Codigo =" & itemId & " AND CLC_Codigo = " & "1" & " AND CCLAC_Caracteristica = """ & Replace(feature, """", """""") & """"
        Dim dr As OleDb.OleDbDataReader
        dr = _connection.ConsultaBD(sql)
        ' Finally closes the reader even though every path leaves through a Return inside the Try.
        Try
            If dr.Read Then
                If IsDBNull(dr.Item("Unidades")) Then
                    Return 0.0
                Else
                    Return dr.Item("Unidades")
                End If
            Else
                Return 0.0
            End If
        Finally
            dr.Close()
        End Try
    End Function
    Private Function GetAmountForProduct(ByVal code As Long) As Double
        Dim result As Double = 0.0
        ' Returns the largest PRO_Cantidad recorded in production for the article, or 0 when there
        ' is none.
        Dim sql As String = "SELECT MAX(PRO_Cantidad) as CantidadLote " & "FROM GA_PRODUCCION " & "WHERE ART_Codigo =" & code
        Dim dr As OleDb.OleDbDataReader
        dr = _connection.ConsultaBD(sql)
        If dr.Read Then
            result = IIf(IsDBNull(dr.Item("CantidadLote")), 0, dr.Item("CantidadLote"))
        End If
        dr.Close()
        Return result
    End Function
    ''' <summary>
    ''' Despite the name, this reads the article's ART_PorcentajeIva, its tax percentage, not a
    ''' batch quantity.
    ''' </summary>
    Private Function GetAmountForBatch(ByVal itemId As Long) As Double
        Dim result As Double = 0.0
        Dim sql As String = "SELECT ART_PorcentajeIva FROM GA_Articulos" & " WHERE ART_Codigo =" & itemId
        Dim dr As OleDb.OleDbDataReader
        dr = _connection.ConsultaBD(sql)
        If dr.Read Then
            result = IIf(IsDBNull(dr.Item("ART_PorcentajeIva")), 0, dr.Item("ART_PorcentajeIva"))
        End If
        dr.Close()
        Return result
    End Function
    Private Sub OnNumericKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCoste.KeyPress, txtPrecio.KeyPress
        Dim checker As New Utilidades.Comprobaciones
        ' The typed character is replaced by whatever textoNumerico returns for this box and
        ' _decimalDigits, so the check applies while typing rather than on leaving the box.
        e.KeyChar = checker.textoNumerico(e.KeyChar, sender, _decimalDigits)
    End Sub
    Private Sub HandleInventoryAlert(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdComenzarInventario.Click
        Dim alert As New frmAvisoInventario
        ' Nothing is written unless the warning dialog returns OK.
        If alert.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim affected As Long = 0, sql As String
            ' The notice row uses fixed codes and today's date as a culture-formatted short date
            ' string inside the SQL literal.
            sql = "INSERT INTO AVI_Avisos (" & "CLC_Codigo, CORC_Codigo, " & "TAVI_Codigo, AVI_Fecha, " & "USU_Codigo, AVI_Observaciones) " & "VALUES (" & 1 & ", 2, 5, """ & Date.Now.ToShortDateString & """, 1, """ & "Inventario Realizado" & """)"
            affected = _connection.GrabacionBD(sql)
            ' Every schedule still marked "En Progreso" is set to "Inventariado" with today as end
            ' date, not just one.
            sql = "Update GA_ProgramacionInventarioParcial SET Estado = """ & "Inventariado" & """, FECHAFIN = """ & DateTime.Now.ToShortDateString & """ WHERE ESTADO = ""En Progreso""; "
            affected = _connection.GrabacionBD(sql)
            ' Clears the inventorying flag for every operator that still has it set.
            affected = _connection.GrabacionBD("Update OperariosInventario SET INVENTARIANDO = 0 WHERE INVENTARIANDO <> 0")
            ' The first two key checks are case-insensitive through UCase; the last two are
            ' case-sensitive Contains calls.
            If UCase(AppShared.AppState.ActiveKey).Contains("BRABELIA") Or UCase(AppShared.AppState.ActiveKey).Contains("EVTERIX") Or AppShared.AppState.ActiveKey.Contains("Institut") Or AppShared.AppState.ActiveKey.Contains("roch") Then
                Dim deleted As Integer = _connection.GrabacionBD("DELETE FROM GA_PROGRAMACIONINVENTARIOPARCIAL WHERE ASUNNOKEY = -1")
            End If
            ' The form is cleared after all writes, whatever row counts they returned.
            ClearForm()
        End If
    End Sub
    Private Sub ResetControlText(ByVal sender As Object, ByVal e As System.EventArgs) Handles text_Unidades.TextChanged, txt_udCI.TextChanged
        ' Text of two or more characters that is above zero is cleared, so "5" and "00" stay while
        ' "12" is emptied. Text that is not a number is left as it is.
        If sender.Text.Length > 1 Then
            ' AndAlso keeps CDbl from running on non-numeric text. Emptying the box raises
            ' TextChanged again, but the new length of 0 ends it.
            If IsNumeric(sender.Text) AndAlso CDbl(sender.Text) > 0.0 Then
                sender.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Read-only holder of five strings fixed by the constructor.
    ''' </summary>
    Private Class ItemRef
        Private _code As String
        Private _description As String
        Private _category As String
        Private _location As String
        Private _remarks As String

        Public Sub New(ByVal code As String, ByVal description As String, ByVal category As String, ByVal location As String, ByVal remarks As String)
            _code = code
            _description = description
            _category = category
            _location = location
            _remarks = remarks
        End Sub

        Public ReadOnly Property Code() As String
            Get
                Return _code
            End Get
        End Property

        Public ReadOnly Property Description() As String
            Get
                Return _description
            End Get
        End Property

        Public ReadOnly Property Category() As String
            Get
                Return _category
            End Get
        End Property

        Public ReadOnly Property Location() As String
            Get
                Return _location
            End Get
        End Property

        Public ReadOnly Property Remarks() As String
            Get
                Return _remarks
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as ItemRef but a separate type, so instances of the two cannot be used in place
    ''' of each other.
    ''' </summary>
    Private Class BackupRow
        Private _code As String
        Private _description As String
        Private _category As String
        Private _location As String
        Private _remarks As String

        Public Sub New(ByVal code As String, ByVal description As String, ByVal category As String, ByVal location As String, ByVal remarks As String)
            _code = code
            _description = description
            _category = category
            _location = location
            _remarks = remarks
        End Sub

        Public ReadOnly Property Code() As String
            Get
                Return _code
            End Get
        End Property

        Public ReadOnly Property Description() As String
            Get
                Return _description
            End Get
        End Property

        Public ReadOnly Property Category() As String
            Get
                Return _category
            End Get
        End Property

        Public ReadOnly Property Location() As String
            Get
                Return _location
            End Get
        End Property

        Public ReadOnly Property Remarks() As String
            Get
                Return _remarks
            End Get
        End Property
    End Class
End Class
