' Builds the cash-register form and fills the shared SalesGlobals state (connection, database
' wrapper, user code and name, resizer, branch code, client tag, role) before calling
' lanzarPrincipal. One constructor takes these values from its caller. The other opens its own
' connection and reads the branch code from the parametros table. Closing warns when the
' active-sale count passes a threshold, then calls CerrarOrden and closes the form either way.
Imports App
Imports Utilidades

Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers run before either constructor body, so these flags and holder references
    ''' are read from their sources at construction time.
    ''' </summary>
    Private _initialized As Boolean = NumericConstants.GetValue(37300) <> 0

    Private _currentCode As String = ""
    Private _lastSaleForm As frmUltimaVenta = UltimaVentaHolder.UltimaVentaForm
    Private _floatingPanel As Panel = PanelHolder.CurrentPanel
    Private _floatingPanelMovesRight As Boolean = NumericConstants.GetValue(37304) <> 0

    Private _bindingSource As New BindingSource
    Private _blinkCount As Integer = NumericConstants.GetValue(37308)

    Sub New(ByVal conexion As OleDb.OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal tamaño As Utilidades.Redimensionar, ByVal idiomaTrad As String)

        ' Order matters here: DbConnection must be set before ConexionBD and Colorear receive it,
        ' and UserCode and UserName before ClientTag joins them.
        SalesGlobals.DbConnection = conexion
        SalesGlobals.Database = New Utilidades.ConexionBD(SalesGlobals.DbConnection)
        SalesGlobals.UserCode = disco
        SalesGlobals.UserName = proc
        _colorizer = New Utilidades.Colorear(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, Reflection.Assembly.GetExecutingAssembly.GetName.Name + "." + Me.GetType().ToString)

        SalesGlobals.Resizer = tamaño
        SalesGlobals.BranchCode = idiomaTrad
        SalesGlobals.ClientTag = SalesGlobals.UserCode & SalesGlobals.UserName
        AbroConexionInformes()
        SalesGlobals.UserRole = obtenerNombreBD()
        lanzarPrincipal()

    End Sub

    Sub New()

        AbroConexionInformes()
        SalesGlobals.ReadUserCredentials(SalesGlobals.UserCode, SalesGlobals.UserName)
        SalesGlobals.Database = ConexionBD.AbrirConexion()
        ' DbConnection is taken from the wrapper's _conexion field, so later users of either
        ' global get that same connection object.
        SalesGlobals.DbConnection = SalesGlobals.Database._conexion
        SalesGlobals.Resizer = New Redimensionar(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName)
        _colorizer = New Utilidades.Colorear(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, Reflection.Assembly.GetExecutingAssembly.GetName.Name + "." + Me.GetType().ToString)
        SalesGlobals.ClientTag = SalesGlobals.UserCode & SalesGlobals.UserName

        SalesGlobals.UserRole = obtenerNombreBD()
        SalesGlobals.BranchCode = "ESP"

        ' BranchCode stays "ESP" unless the first parametros row has a non-null idioma, which then
        ' replaces it; any further rows are ignored.
        Dim reader1 As OleDb.OleDbDataReader = SalesGlobals.Database.ConsultaBD("Select idioma From parametros")
        If reader1.Read Then
            SalesGlobals.BranchCode = IIf(IsDBNull(reader1("idioma")), "ESP", reader1("idioma"))
        End If
        reader1.Close()
        lanzarPrincipal()

    End Sub

    Private Sub ValidarCierreCaja(sender As System.Object, e As System.EventArgs) Handles cmd_Salir.Click
        Dim numVentasActivas As Integer = SalesGlobals.Sale.ObtenerCantidadVentasActivas(SalesGlobals.Database)
        ' The message is only a warning: CerrarOrden and Close still run whatever the count.
        If numVentasActivas > NumericConstants.GetValue(31632) Then
            MsgBox(StringTable.GetString(59365), CType(NumericConstants.GetValue(31636), MsgBoxStyle), ObjectHolder.StoredObject)
        End If
        SalesGlobals.CerrarOrden()
        Me.Close()
    End Sub
End Class
