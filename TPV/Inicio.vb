Imports Utilidades

''' <summary>
''' The program's start: TPV.exe [Part]. It creates the data file from TPV.sql when it is missing,
''' opens the connection, builds the shared Redimensionar and opens the named part's window the
''' way the parts open each other. With no name it lists the names it knows.
''' </summary>
Public Module Inicio
    Private ReadOnly Partes As New SortedDictionary(Of String, Func(Of OleDbConnection, String, String, Redimensionar, String, Form))(StringComparer.OrdinalIgnoreCase) From {
        {"CondicionesUso", Function(cn, disco, proc, tamaño, idioma) New CondicionesUso.frmPrincipal(cn, disco, proc, tamaño, idioma)},
        {"Reimpresion", Function(cn, disco, proc, tamaño, idioma) New Ticket.frmReimpresion(cn, disco, proc, tamaño, idioma)},
        {"TicketRegalo", Function(cn, disco, proc, tamaño, idioma) New Ticket.frmTicketRegalo()},
        {"DisTicketOnOff", Function(cn, disco, proc, tamaño, idioma) New Ticket.frm_DisTicketOnOff()},
        {"DiseñoTicket", Function(cn, disco, proc, tamaño, idioma) Ticket.frm_DiseñoTicket.Instance(cn, disco, proc, tamaño, idioma)},
        {"Impresoras", Function(cn, disco, proc, tamaño, idioma) Ticket.frm_Impresoras.Instance(cn, disco, proc, tamaño, idioma)},
        {"ConfCajetin", Function(cn, disco, proc, tamaño, idioma) Ticket.frm_ConfCajetin.Instance(cn, disco, proc, tamaño, idioma)}
    }

    Public Function Main(args As String()) As Integer
        If args.Length = 0 OrElse Not Partes.ContainsKey(args(0)) Then
            If args.Length > 0 Then Console.Error.WriteLine("Unknown part: " & args(0))
            Console.WriteLine("TPV.exe Part, where Part is one of: " & String.Join(", ", Partes.Keys))
            Return If(args.Length = 0, 0, 1)
        End If
        Application.EnableVisualStyles()
        Application.Run(AbrirParte(args(0)))
        Return 0
    End Function

    ''' <summary>Makes the data file if it is missing, connects, and builds the named part's window.</summary>
    Public Function AbrirParte(nombre As String) As Form
        Dim ruta = ConexionBD.RutaBaseDatos()
        If Not IO.File.Exists(ruta) Then CrearBaseDatos(ruta)
        Dim bd = ConexionBD.AbrirConexion()
        Dim proc As String = ""
        Dim disco = New VariablesIniciales().localizarProcesador(proc)
        Dim tamaño As New Redimensionar(bd._conexion, disco, proc)
        Dim idioma = bd.ConsultaBD_DataTable("SELECT Idioma FROM UltimaConexion")
        Dim letra As String = If(idioma.Rows.Count > 0 AndAlso Not IsDBNull(idioma.Rows(0)(0)), CStr(idioma.Rows(0)(0)), Idiomas.CASTELLANO)
        Return Partes(nombre)(bd._conexion, disco, proc, tamaño, letra)
    End Function

    ''' <summary>Creates the data file at ruta from the schema TPV.sql beside the program.</summary>
    Public Sub CrearBaseDatos(ruta As String)
        Dim esquema = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TPV.sql"))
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
End Module
