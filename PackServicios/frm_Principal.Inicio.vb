' Shows and filters the service packs stored in the PackServicios table. Either constructor stores
' the connection and disk/processor data, then calls lanzarPrincipal. The Load handler creates
' ConexionBD_Principal and then runs PantallaInicial, which reads settings from
' parametrosaplicacion, ubicacionempresa and semaforofactura, fills both service grids, and sets
' which controls are visible. Filtrar_DataGridView filters the available-services list through
' BS_ListaServiciosDisponibles, which cargarGridServiciosDisponibles must have bound first.
Imports ConfRegional
Imports Utilidades

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set from parametrosAplicacion in CargarDatosIniciales; PantallaInicial reads it afterwards
    ''' to choose the visibility of Label8, txtSegundoImpuesto and Label7.
    ''' </summary>
    Private opc_MandarPedido_Almacen As Boolean
    Private NombreAlmacenPedido As String

    Private idi_Pais As Integer = MiTraduccion("3088")
    Private ds_SerPre As New DataSet
    Private ds_SerDispo As New DataSet

    ''' <summary>
    ''' CargarDatosMigracion resets these two fields from the simbolomenos column each time it runs.
    ''' </summary>
    Private NegativoDigitos As Boolean = MiTraduccion("3092")
    Private cadenaNegativos As String = ""

    ''' <summary>
    ''' Keeps this initial value unless CargarDatosIniciales finds a matching semaforofactura row.
    ''' </summary>
    Private NumArticulos As Long = MiTraduccion("3096")

#Region "Variables publicas"

    Private consecutivoTpv_Fecha As String = ""

    Private AñadirJustoAbonos As Boolean = MiTraduccion("3100")

    Private DontSaveCalculateTransaction As Boolean = MiTraduccion("3104")

    Private pNumEmpresa As Long = MiTraduccion("3108")
    Private pCodCliente As String = ""

#End Region
    'Conexiones
    Private ConexionBD_Principal As Utilidades.ConexionBD
    ''' <summary>
    ''' Bound to the Listado table in cargarGridServiciosDisponibles; Filtrar_DataGridView applies
    ''' its filter here and returns its row count.
    ''' </summary>
    Private BS_ListaServiciosDisponibles As New BindingSource

    Private ConexionOleDb As OleDb.OleDbConnection
    Private trad As New Utilidades.VariablesIniciales

    Private ColorMarcoBoton As Color

    Private Redimen As Utilidades.Redimensionar
    Private Coloreo As Utilidades.Colorear

    'variables conexiones
    Private d10 As String
    Private d11 As String
    Private d1p As String
    Private discoYProcesador As String
    Private DatosBD As String

    Private Shared Instancia As frm_Principal

#Region "Constructoras"

    ''' <summary>
    ''' The caller supplies the connection and sizing object, so neither is built here, unlike the
    ''' parameterless constructor.
    ''' </summary>
    Sub New(conexion As OleDb.OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idiomaTrad As String)
        MyBase.New()
        InitializeComponent()
        Me.ConexionOleDb = conexion
        d10 = disco
        d11 = proc
        Me.Redimen = tamaño
        Me.d1p = idiomaTrad
        ' discoYProcesador is reused in CargarDatosIniciales as the semaforofactura link key.
        discoYProcesador = d10 + d11

        'Inicialización de variables

        AbroConexionInformes()
        DatosBD = obtenerNombreBD()

        lanzarPrincipal()

    End Sub

    ''' <summary>
    ''' Disk and processor are fetched here rather than passed in; Redimen is built from
    ''' ConexionOleDb only after AbroConexionInformes and obtenerNombreBD have run.
    ''' </summary>
    Sub New()

        MyBase.New()
        InitializeComponent()

        'Variables para el manejo de ficheros
        ObtenerDisco_Procesador(d10, d11)
        discoYProcesador = d10 + d11

        AbroConexionInformes()

        TituloPestañaFTP_BASE()
        DatosBD = obtenerNombreBD()
        Redimen = New Utilidades.Redimensionar(ConexionOleDb, d10, d11)

        lanzarPrincipal()

    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        ' Clears the shared reference before closing, so it no longer points at the closed form.
        Instancia = Nothing

        Me.Close()
    End Sub

#End Region
    'CARGAR LOS DATOS DE MIGRACION
    Public Sub CargarDatosMigracion()

        Dim TipoTable As System.Data.DataTableReader

        ' If no id=1 row exists, or simbolomenos matches none of the cases below, these defaults
        ' stay in place.
        cadenaNegativos = ""

        'CADENA PARA SIGNO CUANDO ES NEGATIVO
        NegativoDigitos = MiTraduccion("44")

        TipoTable = ConexionBD_Principal.ConsultaBD_DataTableReader("select * from parametrosaplicacion where id=1")
        If TipoTable.Read Then

            ' Nulls are handled first because the text comparisons below need a real value.
            If IsDBNull(TipoTable("simbolomenos")) Then
                NegativoDigitos = MiTraduccion("48")
                cadenaNegativos = ""
            Else
                ' These are three separate Ifs rather than ElseIf, so when more than one matches,
                ' the last one wins. Only the two symbol matches copy cadenanegativos.
                If TipoTable("simbolomenos") = ("") Then
                    NegativoDigitos = MiTraduccion("56")
                    cadenaNegativos = ""
                End If
                If TipoTable("simbolomenos") = MiTraduccion("323") Then
                    NegativoDigitos = MiTraduccion("64")
                    cadenaNegativos = TipoTable("cadenanegativos")
                End If
                If TipoTable("simbolomenos") = MiTraduccion("351") Then
                    NegativoDigitos = MiTraduccion("72")
                    cadenaNegativos = TipoTable("cadenanegativos")
                End If
            End If
        End If
    End Sub
    Private Sub frm_Principal_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' PantallaInicial and everything it calls use this connection object, so they can run only
        ' after Load.
        ConexionBD_Principal = New Utilidades.ConexionBD(ConexionOleDb)

        PantallaInicial()


    End Sub

    Public Sub PantallaInicial()

        ' CargarDatosIniciales must finish before the check below, because it sets
        ' opc_MandarPedido_Almacen.
        CargarDatosMigracion()
        CargarDatosIniciales()
        Call cargarGridPackServicios()
        Call cargarServicios()
        cargarGridServiciosDisponibles()
        Call MostrarPackServicios()

        If opc_MandarPedido_Almacen = True Then
            Me.Label8.Visible = MiTraduccion("76")
            Me.txtSegundoImpuesto.Visible = MiTraduccion("80")
            Me.Label7.Visible = MiTraduccion("84")
        Else
            Me.Label8.Visible = MiTraduccion("88")
            Me.txtSegundoImpuesto.Visible = MiTraduccion("92")
            Me.Label7.Visible = MiTraduccion("96")
        End If

        ' DatosBD comes from obtenerNombreBD in the constructor; Contains is case-sensitive.
        If DatosBD.Contains("GENER") = True Then
            Me.Frame4.Visible = MiTraduccion("100")
        End If

    End Sub

    Public Sub CargarDatosIniciales()

        Dim Rs As System.Data.DataTableReader

        ColorMarcoBoton = Coloreo.ObtenerColor_MarcoBoton

        Rs = ConexionBD_Principal.ConsultaBD_DataTableReader("select * from ubicacionempresa a where actual=true")
        If Rs.Read Then
            ' A null country code falls back to the translated default; if no current location row
            ' exists, the field initializer stays.
            idi_Pais = IIf(IsDBNull(Rs("Codigo_PAIS")), MiTraduccion("104"), Rs("Codigo_PAIS"))
        End If

        'LEO DE LA TABLA PARAMETROSAPLICACION PARA OPC_MANDARPEDIDO_ALMACEN
        Rs = ConexionBD_Principal.ConsultaBD_DataTableReader("select * from parametrosAplicacion where id=1")
        If Rs.Read Then
            ' This column is read without a null check, unlike Nom_AlmacenPedido on the next line.
            opc_MandarPedido_Almacen = Rs("OPC_MandarPedido_Almacen")
            NombreAlmacenPedido = IIf(IsDBNull(Rs("Nom_AlmacenPedido")), "", Rs("Nom_AlmacenPedido"))
        End If

        ' The link key is discoYProcesador (disk plus processor, built in the constructor) followed
        ' by a translated suffix, quoted as the text it is.
        Rs = ConexionBD_Principal.ConsultaBD_DataTableReader("Select * from semaforofactura where campoenlace='" + discoYProcesador + MiTraduccion("817") + "'")
        If Rs.Read Then
            ' If no row matches the link key, NumArticulos keeps its earlier value.
            NumArticulos = Rs("NumArticulos")
        End If

    End Sub

    Private Sub cargarServicios()

        ' Lists every pack, active or not; the available-services grid filters on Estado and
        ' excludes Subpack.
        Dim strsql = "Select Id, Tipo,Servicio AS T,Estado From PackServicios Order by id"

        Dim adapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(strsql, ConexionOleDb)

        ' Reset drops the previous tables, so a repeated call does not add rows on top of the old
        ' ones.
        ds_SerPre.Reset()

        adapter.Fill(ds_SerPre, "PackServicios")
        ColumnasDeLosGrids(ds_SerPre.Tables("PackServicios"))

        grid_PackServicios.DataSource = ds_SerPre.Tables("PackServicios")

        Dim i As Integer

        ' Columns 0 and 1 are never touched, and the last 14 columns are skipped. With 20 columns,
        ' only 2 through 6 change; with fewer than 16 columns, the loop does not run at all.
        For i = 2 To grid_PackServicios.Columns.Count - 14

            grid_PackServicios.Columns(i).Visible = MiTraduccion("116")

            ' Column names are lowercased before being compared with the translated names.
            If LCase(Me.grid_PackServicios.Columns(i).Name) = MiTraduccion("1016") Or LCase(Me.grid_PackServicios.Columns(i).Name) = MiTraduccion("1043") Then

                grid_PackServicios.Columns(i).Visible = MiTraduccion("136")

            End If

        Next

    End Sub
    Public Sub cargarGridServiciosDisponibles()

        Dim strsql = "Select Id , Tipo,Servicio AS T,Numerosincant From PackServicios Where Estado=True AND Tipo <> 'Subpack' Order by id"
        Dim ds = New DataSet()
        Dim adapter As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(strsql, ConexionOleDb)

        ds.Reset()
        adapter.Fill(ds, "Listado")
        ColumnasDeLosGrids(ds.Tables("Listado"))
        ' The BindingSource and the grid are both bound to the same Listado table.
        BS_ListaServiciosDisponibles.DataSource = ds.Tables("Listado")


        grid_ServiciosDisponibles.DataSource = ds.Tables("Listado")

        Dim i As Integer
        ' Same scheme as cargarServicios, but the upper bound is Count minus 5; with 10 columns,
        ' columns 2 through 5 change.
        For i = 2 To grid_ServiciosDisponibles.Columns.Count - 5

            grid_ServiciosDisponibles.Columns(i).Visible = MiTraduccion("152")
            If LCase(Me.grid_ServiciosDisponibles.Columns(i).Name) = MiTraduccion("1263") Or LCase(Me.grid_ServiciosDisponibles.Columns(i).Name) = MiTraduccion("1286") Then
                grid_ServiciosDisponibles.Columns(i).Visible = MiTraduccion("172")
            End If
        Next

    End Sub
    Private Sub ct_buscar_n_GotFocus(sender As Object, e As EventArgs) Handles ct_buscar_n.GotFocus

        Dim caja As TextBox = CType(sender, TextBox)
        ' Highlights the search box while it has focus and selects its text, so typing replaces
        ' the old search.
        caja.BackColor = Coloreo.ObtenerColor_Foco()
        caja.SelectAll()

    End Sub

    Private Sub ct_buscar_n_LostFocus(sender As Object, e As EventArgs) Handles ct_buscar_n.LostFocus

        Dim caja As TextBox = CType(sender, TextBox)
        caja.BackColor = Coloreo.ObtenercolorTextBox()

    End Sub

    ''' <summary>
    ''' Builds a filter from the translated format string, with campo as {0} and texto as {1}, then
    ''' returns how many rows pass it. Text no longer than the translated threshold leaves the
    ''' filter empty, which shows every row.
    ''' </summary>
    Public Function Filtrar_DataGridView(ByVal texto As String, ByVal campo As String, ByVal DataGridView As DataGridView) As Integer

        ' Returns early if cargarGridServiciosDisponibles has not bound the source yet.
        If BS_ListaServiciosDisponibles.DataSource Is Nothing Then
            Return MiTraduccion("180")
        End If

        Try
            Dim txtFiltrar As String = String.Empty

            If texto.Length > MiTraduccion("184") Then
                txtFiltrar = String.Format(MiTraduccion("1301"), campo, texto)
            End If

            BS_ListaServiciosDisponibles.Filter = txtFiltrar

            DataGridView.DataSource = BS_ListaServiciosDisponibles.DataSource

            Return BS_ListaServiciosDisponibles.Count

        Catch ex As Exception

            ' An invalid filter expression lands here; the message is shown and a translated
            ' fallback count is returned.
            Dim respuesta As MsgBoxResult = MsgBox(ex.Message.ToString, MiTraduccion("188"))

            Return MiTraduccion("192")
        End Try

    End Function

End Class
