Imports System.Globalization
Imports Utilidades
Imports System.Data.OleDb
Imports System.IO

Public Class frmPrincipal
    Public Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar, _
                  ByVal idiomaTrad As String)

        Me.conexionPrincipal = conexion

        Me.conBD = New ConexionBD(conexionPrincipal)
        Me.discoSel = disco
        Me.procesadorSel = proc
        Me.coloreado = New Colorear(Me.conexionPrincipal, Me.discoSel, Me.procesadorSel, _
                                                            System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        Me.redimensionador = tamaño
        Me.idiomaSel = idiomaTrad
        Me.discoProcesador = Me.discoSel & Me.procesadorSel


        Me.AbroConexionInformes()

        Me.nombreBaseDatos = obtenerNombreBD()

        Me.lanzarPrincipal()
        If LCase(conBD._conexion.ConnectionString).Contains("provider=microsoft.jet.oledb.4.0") Or LCase(conBD._conexion.ConnectionString).Contains("provider=microsoft.ace.oledb.12.0") Then
            esServidorSQL = False
            formatoFecha = "MM/dd/yyyy"
        End If

    End Sub
    Public Sub New()

        Me.ObtenerDisco_Procesador(Me.discoSel, Me.procesadorSel)

        Me.conBD = ConexionBD.AbrirConexion

        Me.conexionPrincipal = Me.conBD._conexion

        Me.redimensionador = New Redimensionar(Me.conexionPrincipal, Me.discoSel, Me.procesadorSel)
        Me.coloreado = New Colorear(Me.conexionPrincipal, Me.discoSel, Me.procesadorSel, _
                                                           System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)

        Me.discoProcesador = Me.discoSel & Me.procesadorSel

        Me.AbroConexionInformes()

        Me.nombreBaseDatos = obtenerNombreBD()

        Me.idiomaSel = "1033"

        Dim contIdiom As OleDbDataReader = conBD.ConsultaBD("Select idiom_val from Configuracion_Idiomas where idiom_cod=1")
        If contIdiom.Read Then
            Me.idiomaSel = IIf(IsDBNull(contIdiom.Item("idiom_val")), "1033", contIdiom.Item("idiom_val"))
        End If
        contIdiom.Close()

        Me.lanzarPrincipal()
        If LCase(conBD._conexion.ConnectionString).Contains("provider=microsoft.jet.oledb.4.0") Or LCase(conBD._conexion.ConnectionString).Contains("provider=microsoft.ace.oledb.12.0") Then
            esServidorSQL = False
            formatoFecha = "MM/dd/yyyy"
        End If

    End Sub
    Private Sub salirFormulario(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        instancia = Nothing
        Me.Close()
    End Sub
    Dim conBD As ConexionBD
    Private numDecimales As Integer = 2
    Private empresaSel As String = ""
    Private exportarDatos As Boolean = 0
    Private dirExportacion As String = ""
    Private conexionPrincipal As OleDbConnection
    Dim conexionInformes As OleDbConnection
    Dim redimensionador As Redimensionar
    Dim coloreado As Colorear
    Dim varIniciales As New VariablesIniciales
    Dim discoSel As String
    Dim procesadorSel As String
    Dim anchoForm As Double
    Dim altoForm As Double
    Dim idiomaSel As String
    Dim discoProcesador As String
    Dim nombreBaseDatos As String
    Dim traductor As Idiomas
    Private colorBordeSalir As Color
    Private colorLetra As Color
    Dim formatoFecha As String = "MM/dd/yyyy"
    Private esServidorSQL As Boolean = 1
    Private Shared instancia As frmPrincipal

    Private Sub Inicio_formulario(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '////Para hacer la conexión desde dentro:
        Me.conBD = New ConexionBD(Me.conexionPrincipal)
        Call PantallaInicial()
    End Sub
    Sub PantallaInicial()
        Call borrarCajasControles()
        'Establecemos los decimales que van a aparecer en las cantidades.
        'Obtenemos los decimales que aparecerán en el datagrid. Se mira en la configuración:
        Dim contDecimales As OleDbDataReader = Me.conBD.ConsultaBD("Select conf_decim from configuracion")
        If contDecimales.Read Then
            Me.numDecimales = IIf(IsDBNull(contDecimales.Item("conf_decim")), 2, contDecimales.Item("conf_decim"))
        End If
        contDecimales.Close()
        Dim ContNombEmp As OleDbDataReader = Me.conBD.ConsultaBD("select * from empresa where Cgemp = " + Me.discoProcesador + " ")
        If ContNombEmp.Read Then
            Me.empresaSel = ContNombEmp.Item("nom_empr")
        End If
        ContNombEmp.Close()
        Me.Label1.Text = Me.Label1.Text.Replace("NOMBRE_EMPRESA", Me.empresaSel)
        Me.Panel2.Location = Me.Panel1.Location
        '//Cargar campos de la BD Local:
        Call Me.CargarCajaInicial()
        Call Me.CargarTotalTarjetas()
        Call Me.CargarFacturacionTotal()
    End Sub
    Private Sub ayudaFormulario(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Ayuda.Click
        If IO.File.Exists(Application.StartupPath & "\Help\" & LCase(Replace(Me.lblTitulo.Text, " ", "")) & ".pdf") Then
            Process.Start(Application.StartupPath & "\Help\" & LCase(Replace(Me.lblTitulo.Text, " ", "")) & ".pdf")
        End If
    End Sub
    Private Sub Bandera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bandera.Click
        Dim frmConfRegional As New ConfRegional.frm_Principal(Me.conexionPrincipal, Me.discoSel, Me.procesadorSel, Me.redimensionador, Me.idiomaSel)
        frmConfRegional.Show()
    End Sub
    Private Sub limpiarControles()

        ct_inicial.Text = ""

    End Sub

    Private Sub ct_inicial_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ct_inicial.GotFocus
        sender.backcolor = coloreado.ObtenerColor_Foco
    End Sub

    Private Sub ct_inicial_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ct_inicial.LostFocus
        sender.backcolor = coloreado.ObtenercolorTextBox
    End Sub
    Private Sub borrarCajasControles()
        Dim i As Integer = 2
        While Me.Controls.Find("lblTipoPago" + i.ToString, True).Count > 0
            Me.Panel1.Controls.Remove(Me.Controls.Find("lblTipoPago" + i.ToString, True)(0))
            Me.Panel1.Controls.Remove(Me.Controls.Find("txtTipoPago" + i.ToString, True)(0))
            i = i + 1
        End While
        Dim tiposPago As New Collections.Generic.List(Of String)
        Dim dr As OleDbDataReader = Me.conBD.ConsultaBD("Select ctrend_formaPago from configuracion_tarjeta_efectivo")
        While dr.Read
            tiposPago.Add(dr.Item("ctrend_formaPago"))
        End While
        dr.Close()
        If tiposPago.Count = 0 Then
            'Si no ha encontrado nada, meto todos los tipos de pago tradicionales:
            tiposPago.Add("01")
            tiposPago.Add("02")
            tiposPago.Add("03")
            tiposPago.Add("04")
            tiposPago.Add("05")
            tiposPago.Add("06")
            tiposPago.Add("07")
            tiposPago.Add("08")
            tiposPago.Add("09")
            tiposPago.Add("10")
            tiposPago.Add("11")
            tiposPago.Add("12")
            tiposPago.Add("13")
            tiposPago.Add("14")
            tiposPago.Add("15")
            tiposPago.Add("16")
        End If
        'Creamos las cajas de texto:
        i = 2
        For Each tipoCobro As String In tiposPago
            '# CrearLabel
            Dim nuevoLabel As New Label
            nuevoLabel.Name = "lblTipoPago" & i.ToString
            nuevoLabel.Text = tipoCobro
            nuevoLabel.Font = Me.lblTipo_Aux.Font
            nuevoLabel.AutoSize = True
            nuevoLabel.Size = Me.lblTipo_Aux.Size
            nuevoLabel.TextAlign = Me.lblTipo_Aux.TextAlign

            Me.Panel1.Controls.Add(nuevoLabel)

            '# CrearTextBox
            Dim nuevoTextBox As New TextBox
            nuevoTextBox.Name = "txtTipoPago" & i.ToString
            nuevoTextBox.Text = ""
            nuevoTextBox.Font = Me.txtTipo_Aux.Font
            nuevoTextBox.Tag = CDbl(tipoCobro)

            Me.Panel1.Controls.Add(nuevoTextBox)
            nuevoTextBox.Location = Me.txtTipo_Aux.Location
            If i > 2 And (i = 17) = False Then
                Dim caja_anterior As TextBox = Me.Controls.Find("txtTipoPago" & i - 1, True)(0)
                nuevoTextBox.Top = caja_anterior.Top + caja_anterior.Height + 4
                nuevoTextBox.Left = caja_anterior.Left
            ElseIf i = 17 Then
                nuevoTextBox.Top = Me.txtTipo_Aux.Top
                nuevoTextBox.Left = Me.txtTipo_Aux.Left + Me.txtTipo_Aux.Width + Me.lblTipo_Aux.Width + 4
            End If

            AddHandler nuevoTextBox.TextChanged, AddressOf sumartipospago
            AddHandler nuevoTextBox.GotFocus, AddressOf ctipo_gotfocus
            AddHandler nuevoTextBox.LostFocus, AddressOf ctipo_lostfocus
            AddHandler nuevoTextBox.KeyPress, AddressOf soloNumerosTextBox


            nuevoLabel.Top = nuevoTextBox.Top
            nuevoLabel.Left = nuevoTextBox.Left - nuevoLabel.Width
            i = i + 1
        Next
    End Sub
    Private Sub sumartipospago(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim total As Double = 0
        'Obtenemos número de cajas del punto de venta:
        Dim i As Integer = 2
        Do While Me.Controls.Find("txtTipoPago" + i.ToString, True).Count > 0
            Dim caja As TextBox = Me.Controls.Find("txtTipoPago" + i.ToString, True)(0)
            Dim totalTemp As Double = 0
            If caja.Text.Length > 0 Then
                Dim valorTemp As Integer = caja.Text
                totalTemp = valorTemp * caja.Tag
            End If
            total = total + totalTemp
            i += 1
        Loop
        Me.txt_total.Text = FormatNumber(total, Me.numDecimales, TriState.True, TriState.False, TriState.True)
    End Sub
    Private Sub ctipo_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.backcolor = coloreado.ObtenerColor_Foco
        sender.selectAll()
    End Sub
    Private Sub ctipo_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.backcolor = coloreado.ObtenercolorTextBox
    End Sub

    Private Sub crearCajasValor(ByVal numCajas As Integer)
        Dim i As Integer = 2
        Dim ultimaCaja As Integer = numCajas - 1
        i = 2
        Do While i <= ultimaCaja
            '# CrearLabel
            Dim nuevoLabel As New Label
            nuevoLabel.Name = "lblValor" & i.ToString
            nuevoLabel.Text = "Valor " & (i + 2).ToString
            nuevoLabel.Font = Me.lbl_valorAux.Font
            nuevoLabel.AutoSize = True
            nuevoLabel.Size = Me.lbl_valorAux.Size
            nuevoLabel.TextAlign = Me.lbl_valorAux.TextAlign

            Me.Panel2.Controls.Add(nuevoLabel)

            '# CrearTextBox
            Dim nuevoTextBox As New TextBox
            nuevoTextBox.Name = "txtValor" & i.ToString
            nuevoTextBox.Text = ""
            nuevoTextBox.Font = Me.txtValorAux.Font
            Me.Panel2.Controls.Add(nuevoTextBox)
            nuevoTextBox.Location = Me.txtValorAux.Location
            If i > 2 And (i = 17) = False Then
                Dim caja_anterior As TextBox = Me.Controls.Find("txtValor" & i - 1, True)(0)
                nuevoTextBox.Top = caja_anterior.Top + caja_anterior.Height + 4
                nuevoTextBox.Left = caja_anterior.Left
            ElseIf i = 17 Then
                nuevoTextBox.Top = Me.txtValorAux.Top
                nuevoTextBox.Left = Me.txtValorAux.Left + Me.txtValorAux.Width + Me.lbl_valorAux.Width + 4

            End If


            AddHandler nuevoTextBox.GotFocus, AddressOf ctipo_gotfocus
            AddHandler nuevoTextBox.LostFocus, AddressOf ctipo_lostfocus
            nuevoLabel.Top = nuevoTextBox.Top
            nuevoLabel.Left = nuevoTextBox.Left - nuevoLabel.Width
            i = i + 1
        Loop
    End Sub
    Private Sub txtNumMonedas_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumMonedas.TextChanged
        Dim i As Integer = 2
        Do While Me.Controls.Find("txtValor" + i.ToString, True).Count > 0
            Me.Panel2.Controls.Remove(Me.Controls.Find("txtValor" + i.ToString, True)(0))
            Me.Panel2.Controls.Remove(Me.Controls.Find("lblValor" + i.ToString, True)(0))
            i = i + 1
        Loop
        If txtNumMonedas.Text.Length > 0 Then
            Me.crearCajasValor(txtNumMonedas.Text)
        End If
    End Sub
    Private Sub Button2_mouseclick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click

        Panel1.Visible = False
        Panel2.Visible = True
    End Sub

    Private Sub soloNumerosTextBox(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim comprobador As New Comprobaciones
        e.KeyChar = comprobador.textoNumerico(e.KeyChar, sender, Me.numDecimales)

    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.conBD.GrabacionBD("Delete From CajaVentasTemp")
        Dim i As Integer = 2
        Do While Me.Controls.Find("txtValor" + i.ToString, True).Count > 0
            Me.conBD.GrabacionBD("Insert Into CajaVentasTemp (Valor,Subida_Bajada) Values (" & Trim(Str(Val(Me.Controls.Find("txtValor" + i.ToString, True)(0).Text))) & ", 2 )")
            i = i + 1
        Loop

        Me.borrarCajasControles()
        Panel2.Visible = True
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        txtNumMonedas.Text = "" : Panel2.Visible = True
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.conBD.GrabacionBD("Delete From CajaVentasTemp")
        Me.borrarCajasControles()
    End Sub

    Sub CargarCajaInicial()
        'Vemos si existe en la fecha de hoy:
        Dim cadenaConsulta As String = "SELECT * FROM configuracionCajaInicial WHERE (caja_fecha = #" & Format(Date.Now, Me.formatoFecha) & _
        "# and caja_cod = 10 AND emp_cod = " & Me.discoProcesador & ")"

        Dim registros As OleDbDataReader = Me.conBD.ConsultaBD(cadenaConsulta)
        If registros.Read Then
            Me.ct_inicial.Text = FormatNumber(registros.Item("caja_precio"), Me.numDecimales, TriState.True, TriState.False, TriState.True)
        Else
            Me.ct_inicial.Text = "Sin datos"
        End If
        registros.Close()
    End Sub
    Sub CargarTotalTarjetas()
        Dim totalGastado As Double = 0
        'Vemos si existe en la fecha de hoy:
        Dim cadenaConsulta As String = "SELECT SUM(fact_totalPrimeraForma) as SumaPrimeraForma, SUM(fact_totalSegundaForma) AS SumaSegundaForma FROM Facturas WHERE (ctrend_codigoPrimeraForma  = 6 " & _
        " AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N') AND " & _
        "(ctrend_codigoSegundaForma = 6 AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N')"

        Dim registros As OleDbDataReader = Me.conBD.ConsultaBD(cadenaConsulta)
        If registros.Read Then
            If IsDBNull(registros.Item(0)) = False Then
                If registros.Item(0) > 0 Then
                    totalGastado = FormatNumber(registros.Item(0), Me.numDecimales, TriState.False, TriState.True, TriState.False)
                End If
            End If
        End If
        registros.Close()
        '# Para los tipos de pago 12:
        Dim cadenaConsulta2 As String = "SELECT SUM(fact_totalPrimeraForma) as SumaPrimeraForma, SUM(fact_totalSegundaForma) AS SumaSegundaForma FROM Facturas WHERE (ctrend_codigoPrimeraForma  = 12 " & _
        " AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N') AND " & _
        "(ctrend_codigoSegundaForma = 6 AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N')"

        Dim registros2 As OleDbDataReader = Me.conBD.ConsultaBD(cadenaConsulta2)
        If registros2.Read Then
            If IsDBNull(registros2.Item(0)) = False Then
                If registros2.Item(0) > 0 Then
                    totalGastado = totalGastado + FormatNumber(registros2.Item(0), Me.numDecimales, TriState.False, TriState.True, TriState.False)
                End If
            End If
        End If
        registros2.Close()

        Dim cadenaConsulta3 As String = "SELECT SUM(fact_totalPrimeraForma) as SumaPrimeraForma, SUM(fact_totalSegundaForma) AS SumaSegundaForma FROM Facturas WHERE (ctrend_codigoPrimeraForma  = 4 " & _
        " AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N') AND " & _
        "(ctrend_codigoSegundaForma = 6 AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N')"

        Dim registros3 As OleDbDataReader = Me.conBD.ConsultaBD(cadenaConsulta3)
        If registros3.Read Then
            If IsDBNull(registros3.Item(0)) = False Then
                If registros3.Item(0) > 0 Then
                    totalGastado = totalGastado + FormatNumber(registros3.Item(0), Me.numDecimales, TriState.False, TriState.True, TriState.False)
                End If
            End If
        End If
        registros3.Close()

        Dim cadenaConsulta4 As String = "SELECT SUM(fact_totalPrimeraForma) as SumaPrimeraForma, SUM(fact_totalSegundaForma) AS SumaSegundaForma FROM Facturas WHERE (ctrend_codigoPrimeraForma  = 6 " & _
        " AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N') AND " & _
        "(ctrend_codigoSegundaForma not in (6, 4, 12) AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N')"

        Dim registros4 As OleDbDataReader = Me.conBD.ConsultaBD(cadenaConsulta4)
        If registros4.Read Then
            If IsDBNull(registros4.Item(0)) = False Then
                If registros4.Item(0) > 0 Then
                    totalGastado = totalGastado - FormatNumber(registros4.Item(0), Me.numDecimales, TriState.False, TriState.True, TriState.False)
                End If
            End If
        End If
        registros4.Close()
        '# Para los tipos de pago 12:
        Dim cadenaConsulta12 As String = "SELECT SUM(fact_totalPrimeraForma) as SumaPrimeraForma, SUM(fact_totalSegundaForma) AS SumaSegundaForma FROM Facturas WHERE (ctrend_codigoPrimeraForma  = 12 " & _
        " AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N') AND " & _
        "(ctrend_codigoSegundaForma not in (6,4,12) AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N')"

        Dim registros12 As OleDbDataReader = Me.conBD.ConsultaBD(cadenaConsulta12)
        If registros12.Read Then
            If IsDBNull(registros12.Item(0)) = False Then
                If registros12.Item(0) > 0 Then
                    totalGastado = totalGastado - FormatNumber(registros12.Item(0), Me.numDecimales, TriState.False, TriState.True, TriState.False)
                End If
            End If
        End If
        registros12.Close()
        Me.ct_tarjeta.Text = FormatNumber(totalGastado, Me.numDecimales, TriState.True, TriState.False, TriState.True)
    End Sub
    Sub CargarFacturacionTotal()

        Dim totalGastado As Double = 0
        'Vemos si existe en la fecha de hoy:
        Dim cadenaConsulta As String = "SELECT SUM(fact_totalPrimeraForma) as SumaPrimeraForma, SUM(fact_totalSegundaForma) AS SumaSegundaForma FROM Facturas WHERE (ctrend_codigoPrimeraForma  = 1 " & _
        " AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N') AND " & _
        "(ctrend_codigoSegundaForma not in (1,12) AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N')"

        Dim registros As OleDbDataReader = Me.conBD.ConsultaBD(cadenaConsulta)
        If registros.Read Then
            If IsDBNull(registros.Item(0)) = False Then
                If registros.Item(0) > 0 Then
                    totalGastado = FormatNumber(registros.Item(0), Me.numDecimales, TriState.False, TriState.True, TriState.False)
                End If
            End If
        End If
        registros.Close()
        '# Para los tipos de pago 12:
        Dim cadenaConsulta2 As String = "SELECT SUM(fact_totalPrimeraForma) as SumaPrimeraForma, SUM(fact_totalSegundaForma) AS SumaSegundaForma FROM Facturas WHERE (ctrend_codigoPrimeraForma  = 12 " & _
        " AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N') AND " & _
        "(ctrend_codigoSegundaForma not in (1,12,6) AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N')"

        Dim registros2 As OleDbDataReader = Me.conBD.ConsultaBD(cadenaConsulta2)
        If registros2.Read Then
            If IsDBNull(registros2.Item(0)) = False Then
                If registros2.Item(0) > 0 Then
                    totalGastado = totalGastado - FormatNumber(registros2.Item(0), Me.numDecimales, TriState.False, TriState.True, TriState.False)
                End If
            End If
        End If
        registros2.Close()
        Dim cadenaConsulta3 As String = "SELECT SUM(fact_totalPrimeraForma) as SumaPrimeraForma, SUM(fact_totalSegundaForma) AS SumaSegundaForma FROM Facturas WHERE (ctrend_codigoPrimeraForma  NOT IN (1, 12, 13) " & _
        " AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N') AND " & _
        "(ctrend_codigoSegundaForma  IN  (1,12) AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N')"

        Dim registros3 As OleDbDataReader = Me.conBD.ConsultaBD(cadenaConsulta3)
        If registros3.Read Then
            If IsDBNull(registros3.Item(0)) = False Then
                If registros3.Item(0) > 0 Then
                    totalGastado = totalGastado + FormatNumber(registros3.Item(0), Me.numDecimales, TriState.False, TriState.True, TriState.False)
                End If
            End If
        End If
        registros3.Close()
        Dim cadenaConsulta4 As String = "SELECT SUM(fact_totalPrimeraForma) as SumaPrimeraForma, SUM(fact_totalSegundaForma) AS SumaSegundaForma FROM Facturas WHERE (ctrend_codigoPrimeraForma  = 13 " & _
        " AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N') AND " & _
        "(ctrend_codigoSegundaForma = 1 AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N')"

        Dim registros4 As OleDbDataReader = Me.conBD.ConsultaBD(cadenaConsulta4)
        If registros4.Read Then
            If IsDBNull(registros4.Item(0)) = False Then
                If registros4.Item(0) > 0 Then
                    totalGastado = totalGastado + FormatNumber(registros4.Item(0), Me.numDecimales, TriState.False, TriState.True, TriState.False)
                End If
            End If
        End If
        registros4.Close()
        Dim cadenaConsulta5 As String = "SELECT SUM(fact_totalPrimeraForma) as SumaPrimeraForma, SUM(fact_totalSegundaForma) AS SumaSegundaForma FROM Facturas WHERE (ctrend_codigoPrimeraForma  = 13 " & _
        " AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N') AND " & _
        "(ctrend_codigoSegundaForma = 12 AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N')"

        Dim registros5 As OleDbDataReader = Me.conBD.ConsultaBD(cadenaConsulta5)
        If registros5.Read Then
            If IsDBNull(registros5.Item(0)) = False Then
                If registros5.Item(0) > 0 Then
                    totalGastado = totalGastado + FormatNumber(registros5.Item(0), Me.numDecimales, TriState.False, TriState.True, TriState.False)
                End If
            End If
        End If
        registros5.Close()
        Me.txtFactTotal.Text = FormatNumber(totalGastado, Me.numDecimales, TriState.True, TriState.False, TriState.True)
    End Sub


    Private Sub cmdCalcularHoy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCerrarCaja.Click
        Dim frmSelec As New frmSelEmpleado(Me.conexionPrincipal, Me.discoSel, Me.procesadorSel, Me.redimensionador, Me.idiomaSel)
        If frmSelec.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim codigoEmpSel As Long = frmSelec.codEmpleadoSel
            Dim codigoApunte As Long = cerrarCaja(codigoEmpSel)
            Me.imprimirCierre2(codigoApunte)
        End If
    End Sub
    Private Sub imprimirCierre2(ByVal codApunte As Long)
        Dim posicion As New Point(Me.Left + Me.fr_botones.Left + 2, Me.Top + Me.fr_cabecera.Top + Me.fr_botones.Top + 50)
        Dim tamano As Size = Me.fr_botones.Size
        Dim listado As New Listados_Caja_Ventas_Tpv.Listados_Caja(Me.conexionPrincipal, Me.conexionInformes, posicion, tamano, Me.coloreado, Me.redimensionador, Me.idiomaSel, Me.nombreBaseDatos, Me.exportarDatos)
        listado.CrearListadoCajaDiariaGeneralFormatoTicket(System.DateTime.Now, System.DateTime.Now, True, dirExportacion, codApunte, Me.empresaSel)
    End Sub
    Sub GuardarCajaInicial(ByVal codigoEmp As Long, ByVal importe As Double)
        Dim cadenaConsulta As String = "SELECT * FROM configuracionCajaInicial WHERE (caja_fecha = #" & Date.Now.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "# and caja_cod = 10 AND emp_cod = " & Me.discoProcesador & ")"
        Dim cont As OleDbDataReader = Me.conBD.ConsultaBD(cadenaConsulta)
        If cont.Read Then
            Dim consulta As String = "Update configuracionCajaInicial Set caja_hora = #" & System.DateTime.Now.ToShortTimeString & "#"
            consulta = consulta & ",caja_Empleado = " & codigoEmp & ""
            consulta = consulta & ",caja_precio = " & importe & ""
            Me.conBD.Update_BD_Local("configuracionCajaInicial", consulta, Me.dirExportacion, Me.exportarDatos, "WHERE (caja_fecha = #" & Date.Now.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "# and caja_cod = 10 AND emp_cod = " & Me.discoProcesador & ")")

        Else
            Dim consulta As String = "INSERT INTO configuracionCajaInicial (caja_fecha, caja_hora, caja_cod, caja_Empleado, caja_precio, emp_cod) VALUES (#" & Date.Now.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"
            consulta = consulta & ",#" & System.DateTime.Now.ToShortTimeString & "#"
            consulta = consulta & ",10" 'Ponemos el código 10 para no confundirlo con la caja de piezas.
            consulta = consulta & "," & codigoEmp & ""
            consulta = consulta & "," & importe & ""
            consulta = consulta & "," & Me.discoProcesador & ")"
            Me.conBD.Insert_BD_Local("configuracionCajaInicial", consulta, Me.dirExportacion, Me.exportarDatos, "")
        End If
        cont.Close()

    End Sub

    Private Sub cmdCalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_total.TextChanged
        Me.ct_recuento.Text = Me.txt_total.Text
        Dim cantidad1 As Double = 0
        Dim cantidad2 As Double = 0
        If Len(Me.ct_tarjeta.Text) > 0 Then
            cantidad1 = CDbl(Me.ct_tarjeta.Text)
        End If
        If Len(Me.ct_recuento.Text) > 0 Then
            cantidad2 = CDbl(Me.ct_recuento.Text)
        End If
        Me.txtInicialEfectivo.Text = FormatNumber(cantidad1 + cantidad2, Me.numDecimales, TriState.True, TriState.False, TriState.True)
    End Sub
    Sub CargarDatosMigracion()
        Me.dirExportacion = ""
        Me.exportarDatos = 0
        'Ahora cogemos los parámetros para añadir, modificar o eliminar:
        Dim rs As System.Data.OleDb.OleDbDataReader

        rs = Me.conBD.ConsultaBD("SELECT ConExp_Codigo_Empresa, conexp_directorio FROM configuracion_carga_inicial")
        If rs.Read Then
            If IsDBNull(rs.Item("ConExp_Codigo_Empresa")) Then
                Me.exportarDatos = 1
                Me.dirExportacion = ""
            Else
                If rs.Item("ConExp_Codigo_Empresa") = "" Then
                    Me.exportarDatos = 1
                    Me.dirExportacion = ""
                End If
                If rs.Item("ConExp_Codigo_Empresa") = "SI" Then
                    Me.exportarDatos = 1
                    Me.dirExportacion = rs.Item("conexp_directorio")
                End If
                If rs.Item("ConExp_Codigo_Empresa") = "Si" Then
                    Me.exportarDatos = 1
                    Me.dirExportacion = rs.Item("conexp_directorio")
                End If
            End If
        End If
        rs.Close()

    End Sub
    Private Function cerrarCaja(ByVal codigoEmpleado As Long) As Long
        Dim ind As Long = 0
        Dim rs As System.Data.OleDb.OleDbDataReader
        'Obtenemos el siguiente código de la caja diaria:
        rs = Me.conBD.ConsultaBD("Select max(cjd_codigo) as ultcodigo from caja_diaria")
        If rs.Read Then
            If IsDBNull(rs.Item("ultcodigo")) Then
                ind = 1
            Else
                ind = (rs.Item("ultcodigo")) + 1
            End If
        End If
        rs.Close()
        Dim cadena As String = ""
        cadena = cadena + "VALUES (" + ind.ToString + ",'"
        cadena = cadena + DateTime.Now.ToShortDateString + "',"
        cadena = cadena + "'" + DateTime.Now.ToShortTimeString + "',"
        cadena = cadena & "" & IIf((Me.txt_total.Text.Length > 0) = False, 0, Me.txt_total.Text) & ","
        cadena = cadena + "" + codigoEmpleado.ToString + ","
        cadena = cadena + "'" + Me.empresaSel + "')"
        Me.conBD.Insert_BD_Local("caja_diaria", cadena, Me.dirExportacion, Me.exportarDatos, "")

        Me.conBD.GrabacionBD("DELETE FROM MonedasCierreCaja WHERE codApunte = " & ind & " AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N'")

        'QUIEN:
        Me.conBD.GrabacionBD("DELETE FROM Quien_cierreCaja WHERE codApunte = " & ind & " AND emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N'")

        'Ahora copiamos en la caja los datos de la CajaVentasTemp
        Me.conBD.GrabacionBD("INSERT INTO MonedasCierreCaja SELECT emp_cod, " & ind & " as codApunte, cjd_Valor2 as valor, cjd_Cantidad as cantidadTotal FROM CajaVentasTemp WHERE emp_cod = " & Me.discoProcesador & " AND fact_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N'")

        'QUIEN
        Me.conBD.GrabacionBD("INSERT INTO Quien_cierreCaja SELECT emp_cod, " & ind & " as codApunte, caja_Empleado, con_datos FROM configuracionCajaInicial WHERE emp_cod = " & Me.discoProcesador & " AND caja_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N'")
        'Insertamos la caja inicial:
        Me.conBD.GrabacionBD("INSERT INTO MonedasCierreCaja SELECT emp_cod, " & ind & " as codApunte, 2 as valor, caja_Precio as cantidadTotal FROM configuracionCajaInicial WHERE emp_cod = " & Me.discoProcesador & " AND caja_fecha = #" & Format(Date.Now, Me.formatoFecha) & "# AND con_datos = 'N'")
        Return ind
    End Function

    Private Sub frmPrincipal_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim contadorCtrl As TextBox = Me.Controls.Find("ct_inicial", True)(0)
        contadorCtrl.Focus()
    End Sub
    Public Shared ReadOnly Property Instance(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Redimensionar, _
                  ByVal idiomaTrad As String) As frmPrincipal
        Get
            If instancia Is Nothing Then
                instancia = New frmPrincipal(conexion, disco, proc, tamaño, idiomaTrad)
            Else
                instancia.Activate()
            End If
            Return instancia
        End Get
    End Property
    Public Sub lanzarPrincipal()
        Me.InitializeComponent()

        'Coloreamos el formulario
        Me.coloreado.ColorearFormulario(Me)
        'Redimensionamos el formulario
        Me.redimensionador.ObtenerDimensiones(Me.anchoForm, Me.altoForm)
        Me.redimensionador.CambiarTamaño(Me, Me.Width, Me.Height, Me.anchoForm, Me.altoForm)

        Me.anchoForm = Me.Width
        Me.altoForm = Me.Height

        Me.TraducirFormulario()
        Me.colorLetra = Me.coloreado.Obtenercolorletra
        Me.colorBordeSalir = Me.cmd_Salir.FlatAppearance.BorderColor
    End Sub
    Private Sub TraducirFormulario()
        If Me.idiomaSel <> "1033" Then
            Me.traductor = New Idiomas
            Me.traductor.TraducirFormulario(Me.conexionPrincipal, Me)
        End If

    End Sub
    Sub AbroConexionInformes()
        Dim cadenaconInf = "provider=Microsoft.Jet.OLEDB.4.0;DATA SOURCE=" & Application.StartupPath & "\Datos\Informes.mdb"
        Me.conexionInformes = New OleDbConnection(cadenaconInf)
        Me.conexionInformes.Open()
    End Sub
    Private Sub Abrirconexion()
        Dim cadenaSQL As String = "provider=Microsoft.Jet.OLEDB.4.0;DATA SOURCE=datos\mantenimiento.mdb"
        Me.conexionPrincipal = New OleDbConnection(cadenaSQL)
        Try
            Me.conexionPrincipal.Open()
        Catch ex As Exception
        End Try
    End Sub
    Function obtenerNombreBD() As String
        Dim nombreBD As String = ""
        nombreBD = Split(System.IO.Path.GetFileName(Me.conexionPrincipal.DataSource), ".")(0)

        If LCase(conBD._conexion.ConnectionString).Contains("provider=microsoft.jet.oledb.4.0") Or LCase(conBD._conexion.ConnectionString).Contains("provider=microsoft.ace.oledb.12.0") Then
            nombreBD = Me.conexionPrincipal.Database
        End If
        Return UCase(nombreBD)
    End Function
    Private Sub frmPrincipal_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeBegin
        Me.anchoForm = Me.Width
        Me.altoForm = Me.Height
    End Sub

    Private Sub frmPrincipal_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd

        Dim anchoNuevo As Double = Me.Width
        Dim altoNuevo As Double = Me.Height
        Me.Width = Me.anchoForm
        Me.Height = Me.altoForm
        redimensionador.CambiarTamaño(Me, Me.anchoForm, Me.altoForm, anchoNuevo, altoNuevo)

        Me.anchoForm = Me.Width
        Me.altoForm = Me.Height

    End Sub

    Private Sub frmPrincipal_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        'Capturamos el evento resize del formulario y comprobamos la propiedad WindowState del mismo formulario.
        'Si está maximizada hacemos el redimensionado
        If Me.WindowState = FormWindowState.Maximized Then
            Dim anchoNuevo As Double = Me.Width
            Dim altoNuevo As Double = Me.Height
            Me.Width = Me.anchoForm
            Me.Height = Me.altoForm
            redimensionador.CambiarTamaño(Me, Me.anchoForm, Me.altoForm, anchoNuevo, altoNuevo)

            Me.anchoForm = Me.Width
            Me.altoForm = Me.Height
        End If
    End Sub
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
        Dim cadenaconInf = "provider=Microsoft.Jet.OLEDB.4.0;DATA SOURCE=" & Application.StartupPath & "\Datos\Informes.mdb"
        Dim conexion As New OleDbConnection(cadenaconInf)
        conexion.Open()
        Dim Conex As New ConexionBD(conexion)
        Dim cont As OleDbDataReader = Conex.ConsultaBD("Select * from Default_SelEsc_Disc_Procesador ")
        If cont.Read Then
            disco = cont.Item("DEF_SELESC_DISCO")
            procesador = cont.Item("DEF_SELESC_PROCESADOR")
        End If
        conexion.Close()

    End Sub
End Class
