' Lets the user pick a closed sale by number, either typed or clicked in a grid, and returns it
' through Valor with DialogResult OK. On load, an optional sale-type dialog sets tipoVenta, which
' chooses the table the grid reads from and the esBoleta flag used in debt lookups. Accepting runs
' three checks in order: the number must match a closed sale, the sale must have no debt, and a
' sale not dated today needs a password. Both constructors must call lanzarPrincipal first, since
' it creates the controls.
Imports App

Public Class frmSeleccionVentasCerradas
  ''' <summary>
  ''' Form colourer keyed by this assembly and type name; it also supplies the focus colour for the
  ''' number box.
  ''' </summary>
  Dim clrs As Utilidades.Colorear
  ''' <summary>
  ''' Compared with gTipoVentas_Cobrar and gTipoVentas_Presupuesto; any other value leaves the grid
  ''' reading the table named by gTipoVentas_Cobrar itself.
  ''' </summary>
  Public tipoVenta As String = SalesGlobals.DefaultPrinter
  Dim esBoleta As Boolean = False
  ''' <summary>
  ''' Backing value for Valor; stays 0 unless a sale is accepted.
  ''' </summary>
  Dim mValor As Long = 0

  Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal titulo As String)
    clrs = New Utilidades.Colorear(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & SEPARADOR_GUIONES_CLAVE & Me.GetType.ToString) 'coloreamos el form
    Me.lanzarPrincipal(tamaño, posicion)
    Me.traducir()
    Me.lblTitulo.Text = titulo
    Me.Text = titulo
  End Sub

  Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal titulo As String, ByVal esEliminacion As Boolean)
    clrs = New Utilidades.Colorear(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & SEPARADOR_GUIONES_CLAVE & Me.GetType.ToString) 'coloreamos el form
    Me.lanzarPrincipal(tamaño, posicion)
    Me.traducir()
    Me.lblTitulo.Text = titulo
    Me.Text = titulo

    ' For deletions the info label takes Label1's place and Label1 is hidden, so the two never
    ' show together.
    If esEliminacion Then
      Me.lblInfoBorrado.Location = Me.Label1.Location
      Me.Label1.Visible = False
      Me.lblInfoBorrado.Visible = True
    End If
  End Sub

  ''' <summary>
  ''' InitializeComponent must run before colouring, resizing, translation or the title touch any
  ''' control. The form is scaled from its designed size to tamaño, then placed with its top-left
  ''' corner at posicion.
  ''' </summary>
  Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
    InitializeComponent()
    clrs.ColorearFormulario(Me)
    SalesGlobals.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, True)

    Me.Top = posicion.Y
    Me.Left = posicion.X
  End Sub

  Private Sub traducir()
    ' Translation runs only when BranchCode differs from siNo, and each time it runs a new Idiomas
    ' replaces the shared SalesGlobals.Languages.
    If SalesGlobals.BranchCode <> siNo Then
      SalesGlobals.Languages = New Utilidades.Idiomas
      SalesGlobals.Languages.TraducirFormulario(SalesGlobals.DbConnection, Me)
    End If
  End Sub

  ''' <summary>
  ''' Sale number the caller reads after ShowDialog returns OK; only cmdAceptar_Click sets it.
  ''' </summary>
  Public Property Valor() As Long
    Get
      Return mValor
    End Get
    Set(ByVal value As Long)
      mValor = value
    End Set
  End Property

  Private Sub cmd_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub frmSeleccionVentasCerradas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    ' Cancel on the type dialog closes this form with Cancel; OK copies its tipo into tipoVenta
    ' before the grid is filled.
    If SalesGlobals.HasAuditTrail Then
      Dim frmTipV As New frmSelTipoVenta(Me.Location, Me.Size)
      Select Case frmTipV.ShowDialog
        Case Windows.Forms.DialogResult.OK
          Me.tipoVenta = frmTipV.tipo
        Case Windows.Forms.DialogResult.Cancel
          cmd_Salir_Click(cmd_Salir, Nothing)
      End Select
    End If
    rellenaGridVentasAbiertas()
  End Sub

  Private Sub rellenaGridVentasAbiertas()
    Dim cadTipoVenta As String = gTipoVentas_Cobrar
    Select Case tipoVenta
      Case gTipoVentas_Cobrar
        cadTipoVenta = cadTipoVenta_Cobradas
      Case gTipoVentas_Presupuesto
        cadTipoVenta = cadTipoVenta_Presupuesto
    End Select

    ' Joins each sale to its facvenci dates and keeps rows where Vencida is False, the series is
    ' empty, and number and amount are not empty, oldest date first. The table name is
    ' concatenated into the SQL, so cadTipoVenta must be one of the table names chosen above.
    Dim cadVentas As String = "SELECT [" & cadTipoVenta _
                              & "].[numero], Fechas.Fecha, Fechas.Fecha_Entr, [" & cadTipoVenta _
                              & "].[importe], [" & cadTipoVenta _
                              & "].[cod_emple], [" & cadTipoVenta _
                              & "].[codcliente], [" & cadTipoVenta _
                              & "].[fpago] FROM [" & cadTipoVenta _
                              & "] INNER JOIN [facvenci] as Fechas ON [" & cadTipoVenta _
                              & "].[numero] = Fechas.NFACTURA WHERE Fechas.Vencida = False AND [" & cadTipoVenta _
                              & "].[SEriefac]='' AND [" & cadTipoVenta _
                              & "].[Numero] <> '' AND [" & cadTipoVenta _
                              & "].[importe] <> '' ORDER BY Fechas.Fecha"

    Dim dVentas As DataTable = SalesGlobals.Database.ConsultaBD_DataTable(cadVentas)
    dVentas.TableName = "cliente"
    Me.grid_ventas.DataSource = dVentas

    If tipoVenta = gTipoVentas_Presupuesto Then Me.esBoleta = True

    ' Rows whose sale still has debt are drawn in red, and customer code 0 is shown as GENERAL;
    ' CLng needs each Numero cell to hold a whole number.
    For Each regVenta As DataGridViewRow In Me.grid_ventas.Rows
      Dim numFacturaActual As Long = CLng(regVenta.Cells("Numero").Value)
      If SalesGlobals.Sale.VentaconDeudaXNumFactura(SalesGlobals.Database, numFacturaActual, Me.esBoleta) Then regVenta.DefaultCellStyle.ForeColor = Color.Red
      If regVenta.Cells("codcliente").Value.ToString = "0" Then regVenta.Cells("codcliente").Value = GENERAL
    Next
  End Sub

  Private Sub txtNumFactura_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumFactura.GotFocus
    Me.txtNumFactura.BackColor = Me.clrs.ObtenerColor_Foco
    Me.txtNumFactura.SelectAll()
  End Sub

  Private Sub txtNumFactura_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumFactura.KeyPress
    ' Enter accepts and Escape exits; any other key is replaced by whatever textoSoloNumeros
    ' returns for it.
    If e.KeyChar = Convert.ToChar(Keys.Enter) Then
      cmdAceptar_Click(sender, Nothing)
    ElseIf e.KeyChar = Convert.ToChar(Keys.Escape) Then
      cmd_Salir_Click(sender, Nothing)
    Else
      Dim comprueba As New Utilidades.Comprobaciones
      e.KeyChar = comprueba.textoSoloNumeros(e.KeyChar)
    End If
  End Sub

  Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
    ' An empty box does nothing and shows no message.
    If Me.txtNumFactura.Text.Length > 0 Then
      ' The grid colouring ran with esBoleta set True for presupuesto sales. It is set False here,
      ' and the existence, debt and date checks below all use this value.
      If Me.tipoVenta = gTipoVentas_Presupuesto Then Me.esBoleta = False
      ' With 123 typed, the existence check runs, then the debt check; only a debt-free sale
      ' reaches the date step and can set Valor to 123.
      If compruebaUltimaVentaaMostrar(Me.txtNumFactura.Text, Me.esBoleta) Then
        If SalesGlobals.Sale.VentaconDeudaXNumFactura(SalesGlobals.Database, CLng(Me.txtNumFactura.Text), Me.esBoleta) Then
          MsgBox("¡VENTA CON DEUDA! No se puede modificar.", MsgBoxStyle.OkOnly, "Atención")
        Else
          Dim esClave As Boolean = True
          ' A sale of today is returned as it is; one dated other than today opens the password
          ' dialog, and is returned only when that dialog returns OK.
          If Date.Now.Date <> SalesGlobals.Sale.obtenerFechaVentaYaCerrada(SalesGlobals.Database, CLng(Me.txtNumFactura.Text), Me.esBoleta) Then
            esClave = False
            Dim pedirClave As New frmPedirClave(Me.Location, Me.Size, False)
            Select Case pedirClave.ShowDialog
              Case Windows.Forms.DialogResult.OK
                esClave = True
            End Select
          End If

          If esClave Then
            Me.Valor = CLng(Me.txtNumFactura.Text)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
          End If
        End If
      Else
        MsgBox("No existe ninguna venta cerrada con ese número.", MsgBoxStyle.OkOnly, "Venta no encontrada")
        Me.txtNumFactura.Focus()
      End If
    End If
  End Sub

  ''' <summary>
  ''' True only when numFac parses as a Long and the first record of
  ''' lSQL_SELECT_ULTIMO_PEDIDO_CERRADO plus that number has gNumeroFactura above 0. Text such as
  ''' "12a" returns False before any query, which gives the not-found message.
  ''' </summary>
  Private Function compruebaUltimaVentaaMostrar(ByVal numFac As String, ByVal esBoleta As Boolean) As Boolean
    Dim resultado As Boolean = False
    Dim numero As Long
    If Not Long.TryParse(numFac, numero) Then Return resultado
    Dim cadena As String = lSQL_SELECT_ULTIMO_PEDIDO_CERRADO & numero.ToString
    If esBoleta Then
      cadena = lSQL_SELECT_ULTIMO_PEDIDO_CERRADO & numero.ToString
    End If
    Dim registro As OleDb.OleDbDataReader = SalesGlobals.Database.ConsultaBD(cadena)
    If registro.Read Then
      If registro(gNumeroFactura) > 0 Then
        resultado = True
      End If
    End If
    ' A Read that finds no record leaves the result False.
    registro.Close()

    Return resultado
  End Function

  Private Sub grid_ventas_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid_ventas.CellClick
    ' Clicks on the header row give RowIndex -1 and are ignored; a body click copies that row's
    ' number into the box, ready to accept.
    If e.RowIndex < 0 Then Exit Sub
    Me.txtNumFactura.Text = Me.grid_ventas.Rows(e.RowIndex).Cells.Item("numero").Value
  End Sub

  Private Sub frmSeleccionVentasCerradas_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    ' Focus goes to the number box once the form is shown, so typing and Enter work at once.
    Me.txtNumFactura.Focus()
  End Sub
End Class
