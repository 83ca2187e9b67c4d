Imports System.Configuration
Imports Google.API.Search

Partial Class frmCatalogoPeinados
    ''' <summary>The catalogue's pictures: those in the imagenes folder beside the program.</summary>
    Private Shared Function CarpetaFotos() As String
        Return IO.Path.Combine(Application.StartupPath, "imagenes")
    End Function

    ''' <summary>
    ''' Shows a tile for each picture of the catalogue; picking one shows it, ready to be deleted
    ''' (panelFotos_Selecciona).
    ''' </summary>
    Private Sub CargarFotosCatalogo()
        Dim fotos As New List(Of Object)
        If IO.Directory.Exists(CarpetaFotos()) Then
            For Each fichero In IO.Directory.GetFiles(CarpetaFotos()).OrderBy(Function(f) f)
                Dim nombre = IO.Path.GetFileName(fichero)
                If Not {".jpg", ".jpeg", ".png", ".gif", ".bmp"}.Contains(IO.Path.GetExtension(nombre).ToLowerInvariant()) Then Continue For
                Dim foto = CrearObjetoPanelPeinados(nombre, "", nombre, Color.Empty, Color.Empty, Color.Empty, Color.Black)
                AddHandler foto.ClickBoton, AddressOf panelFotos_Selecciona
                fotos.Add(foto)
            Next
        End If
        panelFotos.MostrarLista(fotos)
    End Sub

    ''' <summary>
    ''' Looks up pictures on the web image search (its address is the setting BusquedaImagenes) for
    ''' the words typed, from position iniciogoogle on, and shows them as tiles; picking one takes it
    ''' as the new picture (PanelImagenes_Selecciona).
    ''' </summary>
    Private Sub BuscarImagenes()
        frEspera.Visible = True
        Dim cliente As New GimageSearchClient(ConfigurationManager.AppSettings("BusquedaImagenes"))
        resultadosImg = cliente.Search(txtBusqueda.Text, iniciogoogle, 8)
        Dim imagenes As New List(Of Object)
        For Each resultado In resultadosImg
            CambiarImagen()
            Dim imagen As Image
            Using web As New Net.WebClient(), datos As New IO.MemoryStream(web.DownloadData(resultado.Url))
                imagen = New Bitmap(Image.FromStream(datos))
            End Using
            Dim tile = CrearObjetoPanelPeinados(New imagenWeb(imagen, resultado.Url), "", "", Color.Empty, Color.Empty, Color.Empty, Color.Black)
            tile.ImagenPictureBox = imagen
            tile.MostrarImagen = True
            AddHandler tile.ClickBoton, AddressOf PanelImagenes_Selecciona
            imagenes.Add(tile)
        Next
        PanelImagenes.MostrarLista(imagenes)
        frEspera.Visible = False
    End Sub

    ''' <summary>
    ''' Keeps the new picture (from the computer or the web search) in the catalogue, under its own
    ''' name (numbered when that is taken), and shows the catalogue again.
    ''' </summary>
    Private Sub cmdGuardarFoto_Click(sender As Object, e As EventArgs)
        If picFotoAlta.Image Is Nothing Then Return
        IO.Directory.CreateDirectory(CarpetaFotos())
        Dim nombre = IO.Path.GetFileNameWithoutExtension(CStr(picFotoAlta.Tag))
        Dim destino = IO.Path.Combine(CarpetaFotos(), nombre & ".png")
        Dim n As Integer = 1
        While IO.File.Exists(destino)
            n += 1
            destino = IO.Path.Combine(CarpetaFotos(), nombre & n & ".png")
        End While
        picFotoAlta.Image.Save(destino, Imaging.ImageFormat.Png)
        frAltaImagenes.Visible = False
        CargarFotosCatalogo()
    End Sub
End Class
