' Sets up a voucher sale form that opens in one of two ways: for a new sale of one item to one
' client, or, given a voucher number, in debt mode for an existing sale. Each constructor creates
' the Colorear helper and the ConexionBD connection from AppSettings.NombreBD, calls
' lanzarPrincipal, and then records its arguments. The item and client codes are kept in the Tag
' of txtServicio and txtCliente. On Load a Caja.Venta is built on that connection, and
' PantallaInicial reads the settings, payment buttons, employees and print data. In new-sale mode
' it also loads the item, today's date and, when no client code is set, a client search.
Imports System.data.OleDb
Imports Utilidades
Imports System.Math
Imports System.Drawing.Imaging
Imports ConfRegional
Imports Microsoft.Reporting.WinForms
Imports System.Reflection
Imports Ticket
Imports BonoReferences

Partial Public Class frm_VenderBono
    Inherits System.Windows.Forms.Form

    Private _isInitialized As Boolean = False
    Private _isUpdating As Boolean = False
    Private _decimalDigits As Integer = 2
    Private IsLocalMode As Boolean = False
    Private UserName As String = ""
    Private _bonoId As Long = 0
    Private _descripcionServicio As String = ""
    Private UnitPrice As Double = 0
    Private TaxRate As Double = 0
    Private _isCardUpdating As Boolean = False
    Private _isCashUpdating As Boolean = False
    Private VoucherId As Long = 0
    Private Observation As String = ""
    ''' <summary>
    ''' Set to True only by the voucher-number constructor; PantallaInicial then skips the item
    ''' load, the date fields and the client search.
    ''' </summary>
    Private _isDebtMode As Boolean = False

    'Variables usadas en la impresión directa
    Private _nombreFormaPago As String = ""
    ''' <summary>
    ''' CargarDatosImpresion fills these print fields from _confTPV. This one takes bonos_numVale
    ''' and defaults to 1 when that column is null, and the others take bonos_impFPago,
    ''' bonos_logoVales and bonos_textoDatosCabeceraVales and are empty when null.
    ''' </summary>
    Private _selectedIndex As Integer = 0
    Private _observacionesItem As String = ""
    Private _languageCode As String = ""

    ''' <summary>
    ''' Starts a new sale. codItem is the code CargarDatosItem puts in its query, and a codCliente
    ''' of 0 makes PantallaInicial open the client search.
    ''' </summary>
    Public Sub New(ByVal ptipoVenta As String, ByVal codItem As Long, ByVal codCliente As Long, ByVal nombreCliente As String)

        _colorizer = New Colorear(AppSettings.NombreBD,
                                       AppSettings.EstiloFila1,
                                       AppSettings.EstiloFila2,
                                       Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." &
                                       Me.GetType().ToString())

        _dbConnection = New ConexionBD(AppSettings.NombreBD)

        lanzarPrincipal()

        Me.txtServicio.Tag = codItem
        Me.txtCliente.Tag = codCliente
        Me.txtCliente.Text = nombreCliente

        ' ServiceType is used as the table name in CargarDatosItem, so ptipoVenta must name a
        ' table with nombre, importe_servicio and Precio columns.
        ServiceType = ptipoVenta

    End Sub

    ''' <summary>
    ''' Opens an existing sale by voucher number. Debt mode is set here, before LoadSaleDetails runs
    ''' and before Load calls PantallaInicial, which checks it.
    ''' </summary>
    Public Sub New(ByVal ptipoVenta As String, ByVal numeroBono As Long)

        _colorizer = New Colorear(AppSettings.NombreBD,
                                       AppSettings.EstiloFila1,
                                       AppSettings.EstiloFila2,
                                       Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." &
                                       Me.GetType().ToString())

        _dbConnection = New ConexionBD(AppSettings.NombreBD)

        lanzarPrincipal()

        ServiceType = ptipoVenta
        _isDebtMode = True
        LoadSaleDetails(numeroBono)

    End Sub

    ''' <summary>
    ''' Only the first row of _confTPV in database AppSettings.BDA is read; with no row the print
    ''' fields keep their earlier values.
    ''' </summary>
    Public Sub CargarDatosImpresion()
        Dim dr As OleDbDataReader
        dr = _dbConnection.ConsultaBD("SELECT " & _
                           "bonos_impFPago," & _
                           "bonos_numVale," & _
                           "bonos_logoVales," & _
                           "bonos_textoDatosCabeceraVales," & _
                           "bonos_pieVales" & _
                           " FROM " & AppSettings.BDA & "._confTPV")

        If dr.Read Then
            _nombreFormaPago = IIf(IsDBNull(dr.Item("bonos_impFPago")), "", dr.Item("bonos_impFPago"))
            _selectedIndex = IIf(IsDBNull(dr.Item("bonos_numVale")), "1", dr.Item("bonos_numVale"))
            _observacionesItem = IIf(IsDBNull(dr.Item("bonos_logoVales")), "", dr.Item("bonos_logoVales"))
            _languageCode = IIf(IsDBNull(dr.Item("bonos_textoDatosCabeceraVales")), "", dr.Item("bonos_textoDatosCabeceraVales"))
        End If
        dr.Close()
    End Sub

    ''' <summary>
    ''' Reads the first row of bonos_VentaTratamiento. A null or empty bonos_codCliente sets
    ''' IsLocalMode with an empty UserName. The texts NULL or undefined leave IsLocalMode False and
    ''' copy that text into UserName. Any other value, or no row, keeps the reset values False and
    ''' empty.
    ''' </summary>
    Public Sub CargarDatosMigracion()

        UserName = ""
        IsLocalMode = False
        Dim dr As OleDbDataReader
        dr = _dbConnection.ConsultaBD("SELECT bonos_codCliente FROM bonos_VentaTratamiento")
        If dr.Read Then
            If IsDBNull(dr.Item("bonos_codCliente")) Then
                IsLocalMode = True
                UserName = ""
            Else
                If dr.Item("bonos_codCliente") = "" Then
                    IsLocalMode = True
                    UserName = ""
                End If
                If dr.Item("bonos_codCliente") = "NULL" Then
                    IsLocalMode = False
                    UserName = dr.Item("bonos_codCliente")
                End If
                If dr.Item("bonos_codCliente") = "undefined" Then
                    IsLocalMode = False
                    UserName = dr.Item("bonos_codCliente")
                End If
            End If
        End If
        dr.Close()
    End Sub

    Private Sub CerrarFormulario(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each time the form is activated, focus returns to the sessions box.
    ''' </summary>
    Private Sub EnfocarSesiones(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.txtNumSesiones.Focus()
    End Sub

    Private Sub OnCargaFormulario(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' _sale is created on the connection the constructor opened, before PantallaInicial runs.
        _sale = New Caja.Venta(_dbConnection)
        PantallaInicial()
    End Sub

    Public Sub PantallaInicial()

        ' The employees frame is placed where frHijo sits, so the two share one spot on the form.
        Me.frEmpleados.Location = Me.frHijo.Location

        CargarDatosMigracion()
        CargarDatosIniciales()
        LoadPaymentButtons()
        LoadEmployeePanel()
        CargarDatosImpresion()
        Me.lblNomFPago.Text = ""

        If _isDebtMode = False Then
            CargarDatosItem()
            CurrentDate = Now
            Me.txtFecha.Text = CurrentDate.ToShortDateString
            ' The end date defaults to five years after now; a sale made today gets today's day
            ' and month five years on.
            Me.dtpFechaHasta.Value = Now.AddYears(5)
            ' A Tag of 0 means no client code came from the constructor.
            If Me.txtCliente.Tag = 0 Then
                BuscarCliente()
            End If
        End If

        Call AppSettings.inicializar(Me.Frame4)
        Me.lblNomFPago.Text = ""

    End Sub

    Public Sub BuscarCliente()
        Dim cliente As String
        Dim buscador As New Buscar.Clientes
        cliente = buscador.Buscar(AppSettings.NombreBD)
        ' The search's cancel text means it was cancelled, and then the form closes. The reply is
        ' "code:name", and a reply without a colon makes index 1 throw.
        If cliente <> Buscar.Clientes.CANCELADO Then
            Dim cod As String
            Dim nombre As String
            cod = Split(cliente, ":", , CompareMethod.Text)(0)
            nombre = Split(cliente, ":", , CompareMethod.Text)(1)
            ' The name shown is looked up by code through obtenernombreCliente, not taken from the
            ' name part of the reply.
            Me.txtCliente.Text = obtenernombreCliente(cod)
            Me.txtCliente.Tag = cod
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns "nombre, apellidos" for the first client with that code, or an empty string when
    ''' none matches; the code is joined into the SQL as a number.
    ''' </summary>
    Public Function obtenernombreCliente(ByVal codigo As Long) As String
        obtenernombreCliente = ""
        Dim rs As OleDbDataReader
        rs = _dbConnection.ConsultaBD("SELECT nombre, apellidos FROM clientes WHERE codigo=" & codigo)
        If rs.Read = True Then
            obtenernombreCliente = rs("nombre") & ", " & rs("apellidos")
        End If
        rs.Close()
    End Function

    ''' <summary>
    ''' Queries the table named by ServiceType for the code in txtServicio.Tag. importe_servicio
    ''' goes to UnitPrice and Precio to TaxRate, with nulls read as empty text or 0. With no row the
    ''' name stays empty and both prices keep their previous values.
    ''' </summary>
    Public Sub CargarDatosItem()
        Me.txtServicio.Text = ""
        Dim tipo As String
        tipo = ServiceType
        Dim dr As OleDb.OleDbDataReader
        dr = _dbConnection.ConsultaBD("SELECT nombre, importe_servicio, Precio FROM " & tipo & " WHERE codigo=" & Me.txtServicio.Tag)
        If dr.Read Then
            Me.txtServicio.Text = IIf(IsDBNull(dr.Item("nombre")), "", dr.Item("nombre"))
            UnitPrice = IIf(IsDBNull(dr.Item("importe_servicio")), 0, dr.Item("importe_servicio"))
            TaxRate = IIf(IsDBNull(dr.Item("Precio")), 0, dr.Item("Precio"))
        End If
        dr.Close()
    End Sub

End Class
