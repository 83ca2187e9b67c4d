Imports System.Net

''' <summary>
''' Stand-in for the web image search service (the retired Google image search that 006's hair
''' catalogue asks through Google.API.Search): an HTTP service on this machine, at the address given
''' to Iniciar (or on the command line: BusquedaImagenes.exe address folder), that searches the
''' pictures of a folder by their names. "address?q=words&amp;start=n&amp;num=m" answers the
''' addresses of the pictures whose name holds every word, one a line, from the n-th (1 the first),
''' at most m; "address" plus a picture's name answers the picture; the bare address answers that
''' the service is there.
''' </summary>
Public Class ServidorImagenes
    Implements IDisposable

    Private Shared ReadOnly Extensiones As String() = {".jpg", ".jpeg", ".png", ".gif", ".bmp"}
    Private ReadOnly _oyente As New HttpListener()
    Private ReadOnly _direccion As String
    Private ReadOnly _carpeta As String

    Private Sub New(direccion As String, carpeta As String)
        _direccion = If(direccion.EndsWith("/"), direccion, direccion & "/")
        _carpeta = carpeta
    End Sub

    ''' <summary>Opens the service at direccion over the pictures of carpeta; Dispose closes it.</summary>
    Public Shared Function Iniciar(direccion As String, carpeta As String) As ServidorImagenes
        Dim servidor As New ServidorImagenes(direccion, carpeta)
        servidor._oyente.Prefixes.Add(servidor._direccion)
        servidor._oyente.Start()
        Dim hilo As New Threading.Thread(AddressOf servidor.Escuchar) With {.IsBackground = True}
        hilo.Start()
        Return servidor
    End Function

    Private Sub Escuchar()
        While _oyente.IsListening
            Dim contexto As HttpListenerContext
            Try
                contexto = _oyente.GetContext()
            Catch ex As Exception When TypeOf ex Is HttpListenerException OrElse TypeOf ex Is ObjectDisposedException OrElse TypeOf ex Is InvalidOperationException
                Return
            End Try
            Atender(contexto)
        End While
    End Sub

    Private Sub Atender(contexto As HttpListenerContext)
        Dim respuesta = contexto.Response
        Dim nombre = Uri.UnescapeDataString(contexto.Request.Url.AbsolutePath.Substring(New Uri(_direccion).AbsolutePath.Length))
        Dim datos As Byte()
        If nombre = "" Then
            datos = Text.Encoding.UTF8.GetBytes(String.Join(vbLf, Buscar(contexto.Request.QueryString("q"), contexto.Request.QueryString("start"), contexto.Request.QueryString("num"))))
            respuesta.ContentType = "text/plain; charset=utf-8"
        ElseIf Fotos().Contains(nombre) Then
            datos = IO.File.ReadAllBytes(IO.Path.Combine(_carpeta, nombre))
            respuesta.ContentType = "image/" & IO.Path.GetExtension(nombre).TrimStart("."c)
        Else
            respuesta.StatusCode = 404
            datos = New Byte() {}
        End If
        respuesta.ContentLength64 = datos.Length
        respuesta.OutputStream.Write(datos, 0, datos.Length)
        respuesta.Close()
    End Sub

    ''' <summary>The names of the folder's pictures, in order.</summary>
    Private Function Fotos() As List(Of String)
        If Not IO.Directory.Exists(_carpeta) Then Return New List(Of String)
        Return IO.Directory.GetFiles(_carpeta).Select(Function(f) IO.Path.GetFileName(f)).
            Where(Function(f) Extensiones.Contains(IO.Path.GetExtension(f).ToLowerInvariant())).OrderBy(Function(f) f).ToList()
    End Function

    ''' <summary>The addresses of the pictures whose name holds every word of palabras.</summary>
    Private Function Buscar(palabras As String, inicio As String, cantidad As String) As IEnumerable(Of String)
        Dim desde, numero As Integer
        If Not Integer.TryParse(inicio, desde) OrElse desde < 1 Then desde = 1
        If Not Integer.TryParse(cantidad, numero) OrElse numero < 1 Then numero = 8
        Dim buscadas = If(palabras, "").ToLowerInvariant().Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        Return Fotos().Where(Function(f) buscadas.All(Function(p) f.ToLowerInvariant().Contains(p))).
            Skip(desde - 1).Take(numero).Select(Function(f) _direccion & Uri.EscapeDataString(f))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _oyente.Close()
    End Sub

    Public Shared Sub Main(args As String())
        Using Iniciar(args(0), args(1))
            Console.WriteLine("Searching " & args(1) & " at " & args(0))
            Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub
End Class
