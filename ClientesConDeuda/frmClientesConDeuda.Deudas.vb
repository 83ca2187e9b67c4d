' Lists customers' debts in a grid and lets the user filter them by name, send a debt notice
' through a message dialog, or pick a row to see its balance, payments and debt reasons.
' ConsultarDeudas loads one DataTable that feeds both the grid and BSDeudas, so filters set on
' BSDeudas show in the grid. A row click stores the client and seller codes in variables that
' LlenarGridPagos and TieneDeuda then read, so those values must be set before the payment grid is
' filled.
Imports Utilidades.BaseDeDatos
Imports System.Windows.Forms
Imports Utilidades.Mensajeria
Imports EnvioMensajes
Imports System.Data.OleDb

Partial Public Class frmClientesConDeuda
    Inherits System.Windows.Forms.Form

    Private Shared mInstance As frmClientesConDeuda
    Dim CodDeudor As Long
    Dim MontoDeuda As Double
    Dim Cedula As String
    ''' <summary>
    ''' Binding source over the debts table; every name or id filter is applied through it.
    ''' </summary>
    Dim BSDeudas As New BindingSource

    Private Sub cmd_Salir_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub

    Private Sub frmClientesConDeuda_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        _Instance = Nothing
    End Sub

    Private Sub frmClientesConDeuda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IniciarConstantes()
        ' The debts grid is filled before the frame is painted and before the ID number lookup
        ' runs.
        ConsultarDeudas()
        PintarFrmPadre(Frame4)

        ' The closing quote is appended after AddWhere, and only the first returned row sets
        ' Cedula.
        Dim oRead As OleDbDataReader = miConsulta.ConsultaBD(Querys.conCedula + AddWhere _
                                                             + "'")
        If oRead.Read Then
            Cedula = oRead(Querys.CampoCedula)
        End If
        oRead.Close()
    End Sub

    Private Sub ConsultarDeudas()
        'Si el usuario logueado es vendedor o Administrativo;
        'Filtrar las deudas por el vendedor asociado al cliente.
        Dim ConsultaOriginal As String = Querys.conDeudas
        ' The query is built by concatenation; the seller and client conditions below are appended
        ' before the ordering clause.
        Dim Consulta As String = Querys.SelectDeudas + ConsultaOriginal + Querys.EquivalentePesos

        ' When ADM is true and CodUsuario equals VerTodos, debts are limited to those tied to this
        ' seller.
        If ADM And CodUsuario = VerTodos Then
            Consulta = Consulta & " and usuarios.cod_vendedor ='" & CodUsuario & _
                       Querys.VendedorDeuda & CodUsuario & "'"
        End If

        ' A client code of 0 or less leaves the list unrestricted.
        If CodigoCliente > 0 Then Consulta = Consulta & _
        " and tbl_Clientes.codigo = " & CodigoCliente
        Consulta = Consulta + " order by nombres asc"

        Dim tblDeudas As DataTable = miConsulta.ConsultaBD_DataTable(Consulta)
        tblDeudas.TableName = Querys.tblDeudas
        grid_Deudas.DataSource = tblDeudas
        BSDeudas.DataSource = tblDeudas
    End Sub

    Private Sub grid_Deudas_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_Deudas.CellClick
        ' Selection state and detail panels are cleared first, so a header click (RowIndex -1)
        ' leaves everything reset.
        lblNomCliente.Text = ""
        CodigoCliente = 0
        codEmpleadoPago = 0
        frMotivos.Visible = False
        frPagos.Visible = False
        cmdModificarDeuda.Visible = False
        cmdEliminarDeuda.Visible = False


        If e.RowIndex >= 0 Then
            If e.ColumnIndex = grid_Deudas.Columns(Enviar.Index).Index Then
                'Seleciono el botón Enviar;
                Dim Deuda As Double = grid_Deudas.Rows(e.RowIndex).Cells(codDeuda.Index).Value
                Dim NomCliente As String = grid_Deudas.Rows(e.RowIndex).Cells(nombres.Index).Value
                ' This local shadows the form-level CodigoCliente, so sending a notice leaves the
                ' form-level value at the 0 set above.
                Dim CodigoCliente As Integer = grid_Deudas.Rows(e.RowIndex).Cells("id_deuda").Value
                Dim mensaje As String = NomCliente + ", Usted, tiene una deuda con nosotros por: " + CStr(Deuda)

                Dim frm As New frmMensaje(Telefono, Email, Nombre, Direccion, Celular, CodigoCliente, mensaje)
                frm.ShowDialog()
            Else
                'Di clic encima de la columna Saldo = a ver pagos
                codClientePago = grid_Deudas.Rows(e.RowIndex).Cells(Codigo.Index).Value
                deudaPendientePagos = grid_Deudas.Rows(e.RowIndex).Cells(codDeuda.Index).Value
                lblNomCliente.Text = grid_Deudas.Rows(e.RowIndex).Cells(nombres.Index).Value
                ' CodigoCliente takes the id_deuda cell (the list's customer code) and is passed on to
                ' TieneDeuda.
                CodigoCliente = grid_Deudas.Rows(e.RowIndex).Cells("id_deuda").Value
                codEmpleadoPago = grid_Deudas.Rows(e.RowIndex).Cells(vendedor.Index).Value

                ' The codes must be set before LlenarGridPagos, which reads CodigoCliente and
                ' codEmpleadoPago.
                cargaImporteDeuda(grid_Deudas.Rows(e.RowIndex))
                LlenarGridPagos()
                frMotivos.Visible = True

                ' The grid is narrowed to the clicked id before LlenarGridMotivos, which reads
                ' codes from the rows still shown.
                Filtrar_DataGridView(CStr(CodigoCliente), "id_deuda", grid_Deudas)

                LlenarGridMotivos()

                frPagos.Visible = True
                cmdModificarDeuda.Visible = True
                cmdEliminarDeuda.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns how many rows match the new filter, or 0 on error or when the early check ends it.
    ''' </summary>
    Function Filtrar_DataGridView(ByVal texto As String, ByVal campo As String, _
                           ByVal DataGridView As DataGridView) As Integer

        'Para aplicar los filtros, se le asigna a la fuente de datos,
        'la propiedad Filter del bindingsource

        If BSDeudas.DataSource Is ADM_Tablas Then Return False

        Try
            Dim Filtro As String = String.Empty

            ' Empty text or an unrecognised field leaves Filtro empty, which clears the filter. An
            ' id gets an exact match; a name gets a substring match with quotes doubled, so ab'c
            ' becomes nombres like '%ab''c%'.
            If texto.Length > 0 Then
                If campo = "id_deuda" Then
                    Filtro = String.Format("{0} = '{1}'", campo, texto.Replace("'", "''"))
                ElseIf campo = Querys.Nombres Then
                    Filtro = String.Format("{0} like '%{1}%'", campo, texto.Replace("'", "''"))
                End If
            End If

            BSDeudas.Filter = Filtro
            DataGridView.DataSource = BSDeudas.DataSource
            Return BSDeudas.Count

        Catch ex As Exception
            MsgBox(ex.Message.ToString,, ADM_Tablas)
        End Try
        Return 0
    End Function


    Private Sub LlenarGridMotivos()
        Dim dc As String = ""
        ' Joins the Codigo of each visible row with commas; codes 4 and 9 give "4,9," and the Mid
        ' call drops the trailing comma.
        For Each fila As DataGridViewRow In grid_Deudas.Rows
            dc = dc & fila.Cells(Codigo.Index).Value & ","
        Next

        dc = Mid(dc, 1, dc.Length - 1)
        Dim Consulta = "select * from T_MotivosDeuda where id_deuda = " + CStr(dc) + Querys.CierreMotivos
        Dim tbl As DataTable = miConsulta.ConsultaBD_DataTable(Consulta)
        tbl.TableName = Querys.tblMotivosDeuda
        grid_Motivos.DataSource = tbl
    End Sub

    Private Sub LlenarGridPagos()
        Dim saldo As Double = 0
        TieneDeuda(CodigoCliente, saldo)
        ' The balance is shown with Decimales digits, no grouping and no parentheses; 1234.5 with
        ' two decimals shows as 1234.50.
        txtPendientePago.Text = FormatNumber(saldo, Decimales, TriState.False, TriState.False, TriState.False)

        Dim Consulta As String = Querys.QBuscarPagos & codEmpleadoPago

        If ADM And CodUsuario = VerTodos Then
            Consulta = Consulta & " and usuarios.cod_vendedor ='" & CodUsuario & _
                       Querys.VendedorPedido & CodUsuario & _
                       Querys.VendedorPago & CodUsuario & "'"
        End If

        Dim tblPagos As DataTable = miConsulta.ConsultaBD_DataTable(Consulta)
        tblPagos.TableName = Querys.tblPagos
        gridPagos.DataSource = tblPagos
    End Sub

    ''' <summary>
    ''' Sums the client's debts and, only if positive, subtracts the sum of their payments,
    ''' returning True while a balance remains. Debts 500 and payments 200 leave valorDeuda at 300
    ''' and return True.
    ''' </summary>
    Function TieneDeuda(ByVal codcliente As Long, ByRef valorDeuda As Double) As Boolean
        TieneDeuda = False
        'Verificar si el cliente tiene pagado total los pedidos
        Dim sql As String = "SELECT Sum(totaldeuda) as Suma, id_cliente " & _
            "FROM Deudas where id_cliente =" + CStr(codcliente) + _
            " GROUP BY id_cliente"

        Dim ConsultaDeuda As OleDbDataReader = miConsulta.ConsultaBD(sql)

        ' With no debt rows valorDeuda keeps the caller's value, which is 0 from LlenarGridPagos.
        If ConsultaDeuda.Read Then
            valorDeuda = IIf(IsDBNull(ConsultaDeuda("Suma")), 0, ConsultaDeuda("Suma"))
        End If
        ConsultaDeuda.Close()

        If valorDeuda > 0 Then
            'Verificar si el cliente tiene pagado total los pedidos
            sql = "SELECT Sum(totalPago) as Suma, id_cliente " & _
                "FROM pagos " & _
                "WHERE PAGOS.id_cliente =" + CStr(codcliente) & " Group by id_cliente"

            ConsultaDeuda = miConsulta.ConsultaBD(sql)
            If (ConsultaDeuda.Read) Then
                Dim valor As Double = IIf(IsDBNull(ConsultaDeuda("Suma")), 0, ConsultaDeuda("Suma"))
                valorDeuda = valorDeuda - valor
            End If
            ConsultaDeuda.Close()
        End If
        ' Payments above the debts leave a negative value and return False.
        If valorDeuda > 0 Then TieneDeuda = True

    End Function

    Private Sub ct_buscar_n_TextChanged(sender As Object, e As EventArgs) Handles ct_buscar_n.TextChanged
        'Comportamiento Filtro
        Filtrar_DataGridView(ct_buscar_n.Text, Querys.Nombres, grid_Deudas)
    End Sub

    Private Sub cmdVerTodos_Click(sender As Object, e As EventArgs) Handles cmdVerTodos.Click
        'Comportamiento Filtro
        Filtrar_DataGridView("", Querys.Nombres, grid_Deudas)
    End Sub

End Class
