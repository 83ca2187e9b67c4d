Imports System.Data.OleDb

Namespace Global.App
    Partial Module SalesGlobals

        ''' <summary>A closed sale's payment-method code above this one names a method on record.</summary>
        Public Const SIN_DEPENDENCIA As Integer = 0

        ' The kinds of top report (services, products, packs, customers) that LoadReportByPeriod
        ' tells apart; they are the hidden names it compares.
        Public ReadOnly CAJA_TOP_SERV As String = StringTable.GetString(65154)
        Public ReadOnly CAJA_TOP_PRODUCTOS As String = StringTable.GetString(65173)
        Public ReadOnly CAJA_TOP_PACKS As String = StringTable.GetString(65192)
        Public ReadOnly CAJA_TOP_CLI As String = StringTable.GetString(50964)

        ''' <summary>The states of the sale in DefaultRate that the payment dialogs compare.</summary>
        Public Enum DefaultEmployee As Long
            cobrando = 0
        End Enum

        ''' <summary>Leaves the sale on screen when the till is closed: it stays among the active sales.</summary>
        Public Sub CerrarOrden()
            DefaultRate = 0
            MinimumAmount = 0
        End Sub

        ''' <summary>Back to the state before the till opened: no sale, no section, no panels.</summary>
        Public Sub Reinitialize()
            Sale = Nothing
            DefaultRate = 0
            MinimumAmount = 0
            CurrentSection = ""
            PanelItems = Nothing
            ViewerEnabled = False
        End Sub

        ''' <summary>
        ''' Before the till leaves the sale on screen (to show another or start a new one): the last
        ''' sale stays in the till's own last-sale panel, so nothing more is shown.
        ''' </summary>
        Public Sub MostrarUltimaVenta()
        End Sub

        ''' <summary>
        ''' After a sale is loaded: the payment panel of a customer's current account. The till has
        ''' none of its own beyond the debt panel that LoadCustomer shows, so nothing more is loaded.
        ''' </summary>
        Public Sub cargarPanelPagoCtaCte(numVenta As Long)
        End Sub

        ''' <summary>
        ''' Saves the edited customer note. txtobs.Tag holds the customer, the note's id and its old
        ''' text joined by frm_Caja.Separador: the note's rows (the hidden notes table, as
        ''' InsertDetailRows writes them) are deleted and the edited text written in their place.
        ''' </summary>
        Public Sub ModificarObservacion(db As Utilidades.ConexionBD, txtobs As TextBox, codCliente As Long, nombre As String)
            Dim partes = Split(CStr(txtobs.Tag), Global.Caja.frm_Caja.Separador)
            Dim tabla As String = StringTable.GetString(76403)
            If partes.Length < 2 OrElse tabla = "" Then Return
            Using cmd As New OleDbCommand("DELETE FROM " & tabla & " WHERE " & StringTable.GetString(76372) & "?", db._conexion)
                cmd.Parameters.Add(New OleDbParameter("", partes(1)))
                cmd.ExecuteNonQuery()
            End Using
            InsertDetailRows(db, CStr(codCliente), txtobs.Text, CStr(codCliente), Now)
        End Sub

        Partial Public Class CommissionEntry
            ' The customer's deposit money on record, as the payment window offers it.
            Public ReadOnly Property Hay_Disponible_Para_Aplicar_A_DEP_De_La_FZA As Boolean
                Get
                    Return ValorImporteFinalDEP > 0
                End Get
            End Property

            Public ReadOnly Property ValorImporteFinalDEP As Double
                Get
                    Return Amount
                End Get
            End Property

            Public ReadOnly Property ValorNombre As String
                Get
                    Return Code
                End Get
            End Property

            Public ReadOnly Property ValorApePaterno As String
                Get
                    Return Description
                End Get
            End Property
        End Class
    End Module
End Namespace
