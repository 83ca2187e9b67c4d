Imports Utilidades

''' <summary>
''' The program's start: TPV.exe [Part]. It creates the data file from TPV.sql when it is missing,
''' opens the connection, builds the shared Redimensionar and opens the named part's window the
''' way the parts open each other. With no name it lists the names it knows.
''' </summary>
Public Module Inicio
    Private ReadOnly Partes As New SortedDictionary(Of String, Func(Of OleDbConnection, String, String, Redimensionar, String, Form))(StringComparer.OrdinalIgnoreCase) From {
        {"CondicionesUso", Function(cn, disco, proc, tamaño, idioma) New CondicionesUso.frmPrincipal(cn, disco, proc, tamaño, idioma)},
        {"Avisos", Function(cn, disco, proc, tamaño, idioma) New Avisos.frmAvisoBaseDatos(cn, disco, proc, tamaño, idioma)},
        {"AcercaDe", Function(cn, disco, proc, tamaño, idioma) New AcercaDe.frm_Principal(cn, disco, proc, proc, tamaño, idioma)},
        {"AltaTarifa", AddressOf AbrirAltaTarifa},
        {"DiseñoFolio", Function(cn, disco, proc, tamaño, idioma) New CodigoBarras.frmDiseñoFolio()},
        {"ImprimirEtiquetas", Function(cn, disco, proc, tamaño, idioma) New CodigoBarras.frm_imprimiretiquetas(cn, disco, proc, tamaño, idioma)},
        {"RestaurarCopiaSeguridad", Function(cn, disco, proc, tamaño, idioma) New BaseRestaurarCopiaSeguridad.frm_Principal()},
        {"Mascotas", Function(cn, disco, proc, tamaño, idioma) Mascotas.frm_Principal.Instance(cn, disco, proc, tamaño, idioma, 0, 0)},
        {"Stock", Function(cn, disco, proc, tamaño, idioma) New Stock.frmPrincipal(cn, disco, proc, tamaño, idioma)},
        {"StockTPV", Function(cn, disco, proc, tamaño, idioma) New Stock.frmPrincipalTPV(cn, disco, proc, tamaño, idioma)},
        {"Proveedores", Function(cn, disco, proc, tamaño, idioma) Proveedores.frm_Principal.Instance(cn, disco, proc, tamaño, idioma)},
        {"Productos", Function(cn, disco, proc, tamaño, idioma) Productos.frm_Principal.Instance(cn, disco, proc, tamaño, idioma)},
        {"ProductoTexTallaColor", Function(cn, disco, proc, tamaño, idioma) Productos.frm_ProductoTexTallaColor.Instance(cn, disco, proc, tamaño, idioma)},
        {"ProductoLibro", Function(cn, disco, proc, tamaño, idioma) New Productos.frm_ProductoLibro(cn, disco, proc, tamaño, idioma)},
        {"ProdElaborado", Function(cn, disco, proc, tamaño, idioma) Productos.frm_ProdElaborado.get_Instance(cn, disco, proc, tamaño, idioma)},
        {"Reimpresion", Function(cn, disco, proc, tamaño, idioma) New Ticket.frmReimpresion(cn, disco, proc, tamaño, idioma)},
        {"TicketRegalo", Function(cn, disco, proc, tamaño, idioma) New Ticket.frmTicketRegalo()},
        {"DisTicketOnOff", Function(cn, disco, proc, tamaño, idioma) New Ticket.frm_DisTicketOnOff()},
        {"DiseñoTicket", Function(cn, disco, proc, tamaño, idioma) Ticket.frm_DiseñoTicket.Instance(cn, disco, proc, tamaño, idioma)},
        {"Impresoras", Function(cn, disco, proc, tamaño, idioma) Ticket.frm_Impresoras.Instance(cn, disco, proc, tamaño, idioma)},
        {"ConfCajetin", Function(cn, disco, proc, tamaño, idioma) Ticket.frm_ConfCajetin.Instance(cn, disco, proc, tamaño, idioma)},
        {"FichaTecnica", Function(cn, disco, proc, tamaño, idioma) FichaTecnica.frmPrincipal.Instance(cn, disco, proc, tamaño, idioma, 1, 1)}
    }

    Public Function Main(args As String()) As Integer
        If args.Length = 0 OrElse Not Partes.ContainsKey(args(0)) Then
            If args.Length > 0 Then Console.Error.WriteLine("Unknown part: " & args(0))
            Console.WriteLine("TPV.exe Part, where Part is one of: " & String.Join(", ", Partes.Keys))
            Return If(args.Length = 0, 0, 1)
        End If
        Application.EnableVisualStyles()
        ' As on Windows, an error in an event handler is shown and the program goes on.
        AddHandler Application.ThreadException, Sub(s, e) MessageBox.Show(e.Exception.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Application.Run(AbrirParte(args(0)))
        Return 0
    End Function

    ''' <summary>Makes the data file if it is missing, connects, and builds the named part's window.</summary>
    Public Function AbrirParte(nombre As String) As Form
        Dim ruta = ConexionBD.RutaBaseDatos()
        If Not IO.File.Exists(ruta) Then CrearBaseDatos(ruta)
        Dim informes = IO.Path.Combine(Application.StartupPath, "Informes.accdb")
        If Not IO.File.Exists(informes) Then CrearBaseDatos(informes, "Informes.sql")
        Dim bd = ConexionBD.AbrirConexion()
        Dim proc As String = ""
        Dim disco = New VariablesIniciales().localizarProcesador(proc)
        Dim tamaño As New Redimensionar(bd._conexion, disco, proc)
        Dim idioma = bd.ConsultaBD_DataTable("SELECT Idioma FROM UltimaConexion")
        Dim letra As String = If(idioma.Rows.Count > 0 AndAlso Not IsDBNull(idioma.Rows(0)(0)), CStr(idioma.Rows(0)(0)), Idiomas.CASTELLANO)
        Return Partes(nombre)(bd._conexion, disco, proc, tamaño, letra)
    End Function

    ''' <summary>Creates the data file at ruta from the schema TPV.sql (or the one named) beside the program.</summary>
    Public Sub CrearBaseDatos(ruta As String, Optional archivoEsquema As String = "TPV.sql")
        Dim esquema = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, archivoEsquema))
        IO.File.WriteAllBytes(ruta, New Byte() {})
        Using cn As New OleDbConnection(ConexionBD.ObtenerConexionUtilidades(ruta))
            cn.Open()
            Dim sinComentarios = Text.RegularExpressions.Regex.Replace(esquema, "^\s*--.*$", "", Text.RegularExpressions.RegexOptions.Multiline)
            For Each sentencia In Text.RegularExpressions.Regex.Split(sinComentarios, ";\s*$", Text.RegularExpressions.RegexOptions.Multiline)
                If sentencia.Trim() <> "" Then
                    Using cmd As New OleDbCommand(sentencia, cn)
                        cmd.ExecuteNonQuery()
                    End Using
                End If
            Next
        End Using
    End Sub

    ''' <summary>018's price-list window reads the program's state from its class A, which the start sets first; a new tariff has code 0.</summary>
    Private Function AbrirAltaTarifa(cn As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String) As Form
        ListasPrecios.A.ce8c856690701f64832462bbc5287cfcc.c16ddb025bab8dd7bed06e7bc6ff5b905 = cn
        ListasPrecios.A.ce8c856690701f64832462bbc5287cfcc.c15b4880dfa85a9a37665ac210beea30f = disco
        ListasPrecios.A.ce8c856690701f64832462bbc5287cfcc.c11f2a664e08cfb0fc71385b86c2bdddf = proc
        ListasPrecios.A.ce8c856690701f64832462bbc5287cfcc.c010df4054a3440f976116b4e82a67aac = tamaño
        ListasPrecios.A.ce8c856690701f64832462bbc5287cfcc.c1f0f05b2cad43004687908cb6a642499 = idioma
        Return New ListasPrecios.frmAltaTarifa(0)
    End Function
End Module
