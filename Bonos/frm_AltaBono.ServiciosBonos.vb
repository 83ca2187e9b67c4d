' Lists the service types as touch-panel buttons and as a grid, opens the voucher sale, edit,
' refund and scheduling forms, and fills the voucher grid with the active, historic or expired
' vouchers. The mode in _accessMode ("ventas" or any other value) picks which services and voucher
' types every query covers. frServicios.Tag holds the chosen section and is shared between
' SelectServicio and LoadServices. Each voucher list goes through FillBonosGrid, which binds one
' DataTable to both gridBonos and _bindingSource, so the client search in Filtrar_DataGridView
' acts on whichever list was loaded last.
Imports System.Data.OleDb
Imports Agenda
Imports Utilidades.Funciones
Imports Utilidades
Imports PanelTactil
Imports BonoReferences

Partial Public Class frm_AltaBono
    Inherits System.Windows.Forms.Form

    'Color del marco de los objetos panel que creemos


#Region "Servicios"

    'Obtenemos una lista de tipos de servicios y los cargamos en el panel
    'correspondiente
    Private Sub LoadServices()
        'Incrementamos la posición de los botones en 120 px
        Dim pos As Integer = 500

        'Definimos una lista de objetos panel
        Dim objetos As New List(Of Object)

        'Cogemos la consulta a la BD según la sección seleccionada y el modo
        Dim seccion As String
        ' In "ventas" mode only services with Mostrar='No' are listed; any other mode lists those
        ' with Mostrar='Si'.
        If _accessMode = "ventas" Then
            seccion = "No"
        Else
            seccion = "Si"
        End If

        ' The same query is built twice: once for the grid through the adapter, and once for the
        ' panel buttons through _database.ConsultaBD. Both builds must be kept in step.
        Dim sql As String = "Select Código, NombreServicio, Foto, Color, [El tipo requiere cita] from TiposServicios WHERE Mostrar='" + seccion + "'"

        'Caso de que hayamos seleccionado una sección de la izquierda
        If Not frServicios.Tag = "0" Then
            ' A Tag of "0" means all sections, so the section filter is added only for a concrete
            ' section code set by SelectServicio.
            sql += " AND Sección=" + CStr(frServicios.Tag)
        End If

        If _accessMode = "ventas" Then
            ' In sales mode, services marked as special for vouchers are left out.
            sql += " AND [Especial Bonos]='No'"
        End If

        sql += " ORDER BY Orden"


        'Vamos a cargar el control DataGrid con estos datos
        Dim dataAdapter As OleDbDataAdapter
        Dim dataSet0 As New DataSet
        dataAdapter = New OleDbDataAdapter(sql, Conexion_Tabla)
        dataSet0.Reset()
        ' The adapter opens and closes Conexion_Tabla itself; the row count it returns is not used
        ' further.
        Dim numerofilas As Integer = dataAdapter.Fill(dataSet0)
        gridServicios.DataSource = dataSet0.Tables(0)


        'Ahora cargamos el dataReader.
        'Primero almacenaremos los datos en una lista de objetos y luego lo añadiremos al panel
        '-------------------------------------------------------------
        sql = "Select Código, NombreServicio, Foto, Color, [El tipo requiere cita] from TiposServicios WHERE Mostrar='" + seccion + "'"

        If Not frServicios.Tag = "0" Then
            sql += " AND Sección=" + CStr(frServicios.Tag)
        End If

        If _accessMode = "ventas" Then
            sql += " AND [Especial Bonos]='No'"
        End If

        sql += " ORDER BY Orden"

        Dim dataReader As OleDbDataReader
        dataReader = _database.ConsultaBD(sql)

        Dim n_color As Integer = 0

        ' Builds one ObjetoPanel per row, in the Orden sort order, and collects them so that the
        ' panel receives them in one call.
        While dataReader.Read
            objpanel_Serv = New ObjetoPanel
            objpanel_Serv.VisibleLabel = True

            ' Color holds an integer ARGB value; when the column is empty, the button takes the
            ' helper's default background instead.
            If dataReader("Color").ToString.Length > 0 Then
                objpanel_Serv.ColorBoton = Color.FromArgb(CInt(dataReader("Color")))
            Else
                'Antes n=pos+1. Pero para elementos que no tienen cita, se
                'quedaba muy cerca del color inmediatamente superior
                n_color = pos Mod 3

                objpanel_Serv.ColorBoton = _colorHelper.ObtenercolorFondoBoton
            End If

            objpanel_Serv.AlineacionTextoLabel = ContentAlignment.MiddleCenter
            objpanel_Serv.ColorLetraLabel = lblTitulo.ForeColor
            objpanel_Serv.ColorMarcoBoton = _accentColor
            objpanel_Serv.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
            objpanel_Serv.FuenteTextoBoton = New System.Drawing.Font("Arial", 12, FontStyle.Bold)
            ' The button caption is read from the column whose name comes from the resource table.
            objpanel_Serv.TextoBoton = dataReader(ResourceStrings.ReadString(1825))
            objpanel_Serv.Anchor = (System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left)

            ' The first argument is column 0 (Código). OnServicioClicked reads it back through
            ' Codigo as the service code, so this order must not change.
            Dim objeto As New BonoInfo(dataReader(0).ToString, dataReader(ResourceStrings.ReadString(1825)).ToString, dataReader("Foto").ToString, dataReader("Color").ToString, dataReader("El tipo requiere cita").ToString)

            ' The BonoInfo travels with the button, so the click handler gets the service data
            ' from e.Valor without querying again.
            objpanel_Serv.Valor = objeto
            ' Each button is wired only here, so the last one too opens the sale once.
            AddHandler objpanel_Serv.ClickBoton, AddressOf Me.OnServicioClicked
            objetos.Add(objpanel_Serv)

            ' pos starts at 500 and grows by 120 per row, so the third button gives 740.
            pos += 120
        End While
        dataReader.Close()

        ' The buttons appear only here, after the reader is closed.
        panelServicios.MostrarLista(objetos)

    End Sub


    'Dado el número 1,2,3,4 de botón, devuelve el BackColor
    Private Function GetZoomButtonColor(ByVal ncolor) As Color
        ' The mapping runs in reverse, so 1 gives fr_Zoom4 and 4 gives fr_Zoom1. Any other value
        ' leaves the Select without a Return, and the function yields the default Color.
        Select Case ncolor
            Case 1
                Return fr_Zoom4.BackColor
            Case 2
                Return fr_Zoom3.BackColor
            Case 3
                Return fr_Zoom2.BackColor
            Case 4
                Return fr_Zoom1.BackColor
        End Select
    End Function

    'Carga la lista de servicios que corresponden a la sección
    Private Sub SelectServicio(ByVal sender As Object, ByVal e As ObjetoPanel)
        Dim seccion As String

        ' A button with no Valor stands for all sections and resets the filter to "0".
        If e.Valor Is Nothing Then
            seccion = "0"
            lblNomSeccion.Text = "Todos los servicios"
        Else
            Dim p As BonoInfo = e.Valor
            seccion = p.Codigo
            lblNomSeccion.Text = "Servicios de la Sección " + p.Nombre + ""
        End If
        ' The Tag must be set before LoadServices, which reads it to build both queries.
        frServicios.Tag = seccion
        LoadServices()
    End Sub

    Private Sub OnServicioClicked(ByVal sender As Object, ByVal e As ObjetoPanel)

        ' Buttons without a BonoInfo do nothing.
        If e.Valor Is Nothing Then
        Else
            Dim obj As BonoInfo = e.Valor
            ' Codigo is converted implicitly, so a non-numeric value throws
            ' InvalidCastException.
            Dim secuencia As Long = obj.Codigo

            ' The sale form gets the mode, the service code, and the client id and name kept in
            ' txtnombre.Tag and txtnombre.Text.
            Dim frm As New frm_VenderBono(_accessMode, secuencia, txtnombre.Tag, txtnombre.Text)
            Dim result As Windows.Forms.DialogResult = frm.ShowDialog()

            ' The active voucher list is reloaded only when the sale form closes with OK.
            If result = Windows.Forms.DialogResult.OK Then
                ReloadBonos()
            End If
        End If
    End Sub


#End Region

    'Vender un bono, ofreciendo listado de bonos con esas características
    Private Sub OnGridServiciosCellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridServicios.CellClick
        ' The grid path reaches the same sale form as the panel buttons. The service code comes
        ' from the current row's column named in the resources, and CLng throws if that cell is
        ' empty or not numeric.
        Dim secuencia As Long = CLng(gridServicios.CurrentRow.Cells(ResourceStrings.ReadString(1812)).Value)
        Dim frm As New frm_VenderBono(_accessMode, secuencia, txtnombre.Tag, txtnombre.Text)
        Dim result As Windows.Forms.DialogResult = frm.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then
            ReloadBonos()
        End If
    End Sub

    'Obtiene el nombre completo del cliente
    Function obtenernombreCliente(ByVal codigo As Long) As String
        ' This default is returned when no client has the given code.
        Dim nombre As String = "Público general"

        ' Nombre and Apellidos are joined in SQL, and the reader then appends a second column
        ' named in the resources.
        Dim sql As String = "Select Nombre + ' ' + Apellidos as Nombre from Clientes where Código=" & codigo
        Dim dataReader As OleDbDataReader
        dataReader = _database.ConsultaBD(sql)

        If dataReader.Read Then
            nombre = dataReader(ResourceStrings.ReadString(1825)) & " " & dataReader(ResourceStrings.ReadString(3870))
        End If
        dataReader.Close()

        Return nombre
    End Function

    Private Sub OnReloadClick(sender As Object, e As EventArgs) Handles cmdBonosActivos.Click
        ReloadBonos()
    End Sub

    Private Sub ReloadBonos()
        Dim sql As String = ""
        If _accessMode = "ventas" Then
            ' Sales mode joins two lists: 'Bono Ventas' vouchers whose start date has passed, with
            ' no limit date check, and 'Bono Servicio' vouchers whose start date has passed and
            ' whose limit date is still ahead. The date literals use the format in
            ' _connectionNotice between # marks. The left join to BonosUtilizados leaves Uso empty
            ' for vouchers with no use row.
            sql = "SELECT Bonos.Código,[Nombre Servicio], Apellidos, [Fecha de compra], [Fecha inicio uso], Cantidad as Usos,Precio, Bonos.Cliente, BonosUtilizados.[Bono] as Uso FROM TiposBonos,  Bonos left outer join bonosutilizados on bonos.código = bonosutilizados.bono left join  [clientes] on [clientes].código = [bonos].[cliente] WHERE Bonos.[Tipo Bono]=TiposBonos.Código and Tiposbonos.tipo='Bono Ventas' and bonos.[Fecha Inicio Uso]<=#" & Format(Date.Now, _connectionNotice) & "# UNION SELECT Bonos.Código,TiposServicios.[NombreServicio], Apellidos, [Bonos].[Fecha de compra], [Bonos].[Fecha inicio uso], Cantidad as Usos,TiposBonos.Precio, Bonos.Cliente, [BonosUtilizados].[Bono] as Uso FROM TiposBonos,  Bonos left outer join bonosutilizados on bonos.código = bonosutilizados.bono left join  [clientes] on [clientes].[código] = [bonos].[cliente] left join TiposServicios on Servicio=TiposServicios.Código WHERE Bonos.[Tipo Bono]=TiposBonos.Código and Tiposbonos.tipo='Bono Servicio' and bonos.[Fecha Lím. Uso]>=#" & Format(Date.Now, _connectionNotice) & "# and bonos.[Fecha Inicio Uso]<=#" & Format(Date.Now, _connectionNotice) & "#"
        Else
            ' Outside sales mode only 'Bono Servicio' vouchers inside their start and limit dates
            ' are listed.
            sql = "SELECT Bonos.Código,TiposServicios.[NombreServicio], Apellidos, [Fecha de compra], [Fecha inicio uso], Cantidad as Usos,Precio, Bonos.Cliente,[BonosUtilizados].[Bono] as Uso FROM TiposBonos,  Bonos left outer join bonosutilizados on bonos.código = bonosutilizados.bono left join  [clientes] on [clientes].código = [bonos].[cliente] left join TiposServicios on Servicio=TiposServicios.Código WHERE Bonos.[Tipo Bono]=TiposBonos.Código and Tiposbonos.tipo='Bono Servicio' and bonos.[Fecha Lím. Uso]>=#" & Format(Date.Now, _connectionNotice) & "# and bonos.[Fecha Inicio Uso]<=#" & Format(Date.Now, _connectionNotice) & "#"
        End If

        FillBonosGrid(sql)
    End Sub

    Private Sub LoadHistoricoBonos()
        Dim sql As String = ""
        If _accessMode = "ventas" Then
            ' The historic queries are stored whole in the resource table, one for each mode.
            sql = ResourceStrings.ReadString(8470)
        Else
            sql = ResourceStrings.ReadString(10658)
        End If

        FillBonosGrid(sql)
    End Sub

    Private Sub LoadBonosCaducados()
        Dim sql As String = ""
        If _accessMode = "ventas" Then
            'Bonos caducados
            sql = "SELECT Bonos.Código, [Nombre Servicio], Apellidos, [Fecha de compra], [Fecha Lím. Uso], Cantidad as Usos,Precio, Bonos.Cliente,BonosUtilizados.[Bono] as Uso FROM TiposBonos,  Bonos left outer join bonosutilizados on bonos.código = bonosutilizados.bono left join  [clientes] on [clientes].[código] = [bonos].[cliente] WHERE Bonos.[Tipo Bono]=TiposBonos.Código and Tiposbonos.tipo='Bono Ventas' and ([bonos].[Fecha Lím. Uso]<#" & Format(Date.Now, _connectionNotice) & "# or bonos.[Fecha Lím. Uso] Is Null) UNION SELECT Bonos.Código,TiposServicios.[NombreServicio], Apellidos, [Bonos].[Fecha de compra], [Bonos].[Fecha Lím. Uso], Cantidad as Usos,TiposBonos.Precio, Bonos.Cliente,[BonosUtilizados].[Bono] as Uso FROM TiposBonos,  Bonos left outer join bonosutilizados on bonos.código = bonosutilizados.bono left join  [clientes] on [clientes].código = [bonos].[cliente] left join TiposServicios on Servicio=TiposServicios.Código WHERE Bonos.[Tipo Bono]=TiposBonos.Código and Tiposbonos.tipo='Bono Servicio' and (bonos.[Fecha Lím. Uso]<#" & Format(Date.Now, _connectionNotice) & "# or bonos.[Fecha Lím. Uso] Is null " & " or bonos.[Fecha Inicio Uso]>#" & Format(Date.Now, _connectionNotice) & "#)"
        Else
            sql = "SELECT Bonos.Código,TiposServicios.[NombreServicio], Apellidos, [Bonos].[Fecha de compra], [Bonos].[Fecha Lím. Uso], Cantidad as Usos,TiposBonos.Precio, Bonos.Cliente,[BonosUtilizados].[Bono] as Uso FROM TiposBonos,  Bonos left outer join bonosutilizados on bonos.código = bonosutilizados.bono left join  [clientes] on [clientes].código = [bonos].[cliente] left join TiposServicios on Servicio=TiposServicios.Código WHERE Bonos.[Tipo Bono]=TiposBonos.Código and Tiposbonos.tipo='Bono Servicio' and (bonos.[Fecha Lím. Uso]<#" & Format(Date.Now, _connectionNotice) & "# or bonos.[Fecha Lím. Uso] Is null or bonos.[Fecha Inicio Uso]>#" & Format(Date.Now, _connectionNotice) & "#)"
        End If

        FillBonosGrid(sql)
    End Sub

    Private Sub FillBonosGrid(ByVal sql As String)
        Dim dataAdapter As OleDbDataAdapter
        Dim dataSet0 As New DataSet
        ' The table's hidden name reads as empty, which a data set refuses: it then takes the
        ' adapter's own name.
        Dim tabla As String = ResourceStrings.ReadString(17313)
        ' An empty resource name falls back to the adapter's default source table name, so Fill
        ' and Tables look up the same name.
        If tabla = "" Then tabla = OleDbDataAdapter.DefaultSourceTableName
        dataAdapter = New OleDbDataAdapter(sql, Conexion_Tabla)
        dataSet0.Reset()
        dataAdapter.Fill(dataSet0, tabla)
        ' The grid and the binding source share one DataTable, and each call replaces the previous
        ' one.
        gridBonos.DataSource = dataSet0.Tables(tabla)

        _bindingSource.DataSource = dataSet0.Tables(tabla)
    End Sub

    Public Function Filtrar_DataGridView(ByVal nombre As String, ByVal BindingSource As BindingSource, ByVal DataGridView As DataGridView) As Integer
        ' Nothing has been loaded yet, so there is nothing to filter and the count is 0.
        If BindingSource.DataSource Is Nothing Then
            Return 0
        End If

        Try
            Dim filtro As String = String.Empty
            ' An empty search text sets an empty filter, which shows all rows again.
            If nombre.Length > 0 Then
                ' The filter pattern and the column it applies to both come from the resource
                ' table.
                filtro = String.Format(ResourceStrings.ReadString(17324), ResourceStrings.ReadString(1199), nombre)
            End If
            BindingSource.Filter = filtro
            DataGridView.DataSource = BindingSource.DataSource
            ' The returned value is the number of rows that pass the filter.
            Return BindingSource.Count
        Catch ex As Exception
            ' Any error, such as a filter expression the data source rejects, is shown in a
            ' message box, and the count falls back to 0.
            MsgBox(ex.Message.ToString, MsgBoxStyle.Critical, Nothing)
            Return 0
        End Try
    End Function

    Private Sub OnBuscaClienteChanged(sender As System.Object, e As System.EventArgs) Handles txtBuscaCliente.TextChanged
        ' The grid is filtered again on every keystroke; the returned count is not used.
        Filtrar_DataGridView(txtBuscaCliente.Text, _bindingSource, gridBonos)
    End Sub

    Private Sub OnGridBonosRowSelected(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridBonos.CellClick
        ' A header click gives RowIndex -1 and is ignored.
        If e.RowIndex > -1 Then
            ' Only vouchers that have a use row (a non-empty Uso) enable the edit, scheduling,
            ' delete and refund buttons.
            If Me.gridBonos.Rows(e.RowIndex).Cells("Uso").Value.ToString.Length > 0 Then
                cmdModificarBono.Visible = True
                cmdProgramarCitas.Visible = True
                cmdEliminar.Visible = True
                cmdDevolucion.Visible = True
                ' LoadConsumos runs before _codigoBono is set on the next line, so during that
                ' call the field still holds the previous selection.
                LoadConsumos()
                _codigoBono = CInt(Me.gridBonos.Rows(e.RowIndex).Cells("Uso").Value.ToString)
            End If
        End If
    End Sub

    Private Sub OnModificarBonoClick(sender As System.Object, e As System.EventArgs) Handles cmdModificarBono.Click
        ' The voucher code is read again from the current cell's row instead of from
        ' _codigoBono.
        Dim frm As New frm_VenderBono(_accessMode, gridBonos.Rows(gridBonos.CurrentCell.RowIndex).Cells("Uso").Value)
        Dim result As Windows.Forms.DialogResult = frm.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then
            ' After an edit the grid switches to the active list, even if the historic or expired
            ' list was shown.
            ReloadBonos()
        End If
    End Sub

    Private Sub OnHistoricoClick(sender As System.Object, e As System.EventArgs) Handles cmdHistorico.Click
        LoadHistoricoBonos()
    End Sub

    Private Sub OnCaducadosClick(sender As System.Object, e As System.EventArgs) Handles cmdCaducados.Click
        LoadBonosCaducados()
    End Sub

    Private Sub OnDevolucionClick(sender As Object, e As EventArgs) Handles cmdDevolucion.Click

        ' The refund form gets the Uso code of the current row, and an OK result reloads the
        ' active list.
        Dim frm As New frm_DevolucionBono(_accessMode, gridBonos.Rows(gridBonos.CurrentCell.RowIndex).Cells("Uso").Value)
        Dim result As Windows.Forms.DialogResult = frm.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then
            ReloadBonos()
        End If

    End Sub

    Private Sub OnProgramarCitasClick(sender As System.Object, e As System.EventArgs) Handles cmdProgramarCitas.Click
        ' The voucher code of the current row is turned into a list of ids, and an empty list
        ' opens nothing.
        Dim coleccion As List(Of Long) = LoadBonusIds(gridBonos.Rows(gridBonos.CurrentCell.RowIndex).Cells("Uso").Value)

        If coleccion.Count > 0 Then
            ' The scheduling form is opened modeless with the connection, the row's service code
            ' and the ids, so the voucher list is not reloaded when it closes.
            Dim frm As New Agenda.frm_ProgramarCitas(Conexion_Tabla, gridBonos.Rows(gridBonos.CurrentCell.RowIndex).Cells("COD. SERVICIO").Value, coleccion)
            frm.Show()
        End If

    End Sub

End Class
