' Windows Forms screen that manages a catalogue of image files kept in the application's imagenes
' folder: it shows them as touch-panel items, lets the user pick one to delete, and adds new
' images picked from disk or from a web image search. Construction builds the colouring helper,
' then the controls, scales them to the stored screen size and translates them. The fields ancho
' and alto hold the size every rescale starts from, and the resize handlers keep them up to date.
' Picking an image opens the delete frame, and both its buttons rebuild the catalogue. The add
' frame keeps the chosen image's source in picFotoAlta.Tag.
Imports System.Drawing.Image
Imports Google.API.Search
Imports ServicioCorreos.CorreoHTML
Imports Utilidades.Imagen
Imports App
Public Class frmCatalogoPeinados
    Dim ancho, alto As Double
    ''' <summary>
    ''' Colours the form's controls and cycles its colour scheme; it must exist before
    ''' lanzarPrincipal runs, which colours the form straight away.
    ''' </summary>
    Dim funcionColorear As Utilidades.Colorear


    Public Sub New()
        MyBase.New()
        ' The last argument is the assembly name plus the form's full type name, joined by a dot.
        funcionColorear = New Utilidades.Colorear(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, System.Reflection.Assembly.GetExecutingAssembly.GetName().Name + "." + Me.GetType().ToString)
        lanzarPrincipal()
        LocalizarAlIniciar()

        ' This must come after lanzarPrincipal, because cmdGuardarFoto is only created inside
        ' InitializeComponent.
        AddHandler cmdGuardarFoto.Click, AddressOf cmdGuardarFoto_Click
    End Sub

    Private Sub LocalizarAlIniciar()
        ' Any branch code other than "Spanish" creates a fresh shared Idiomas and translates this
        ' form's controls, so it runs after the controls exist.
        If SalesGlobals.BranchCode <> "Spanish" Then
            SalesGlobals.Languages = New Utilidades.Idiomas
            SalesGlobals.Languages.TraducirFormulario(SalesGlobals.DbConnection, Me)
        End If

    End Sub

    Public Sub lanzarPrincipal()

        InitializeComponent()

        funcionColorear.ColorearFormulario(Me)
        ' Gets the stored working size into ancho and alto, and CambiarTamaño then scales the form
        ' from its designed Width and Height to that size.
        SalesGlobals.Resizer.ObtenerDimensiones(Me.ancho, Me.alto)
        SalesGlobals.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, Me.ancho, Me.alto, True)

    End Sub

    Private Sub frmCatalogoPeinados_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeBegin
        ' Stores the size before a drag so ResizeEnd can scale from it.
        ancho = Me.Width
        alto = Me.Height

    End Sub

    ''' <summary>
    ''' The form is first put back to its pre-drag size, so CambiarTamaño scales from the old size
    ''' (ancho, alto) to the new one (anchoNuevo, altoNuevo). For example, dragging from 1032 to 1200 wide scales
    ''' by 1200/1032. The result then becomes the base for the next resize.
    ''' </summary>
    Private Sub frmCatalogoPeinados_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd
        Dim anchoNuevo, altoNuevo As Double

        anchoNuevo = Me.Width
        altoNuevo = Me.Height
        Me.Width = ancho
        Me.Height = alto
        SalesGlobals.Resizer.CambiarTamaño(Me, ancho, alto, anchoNuevo, altoNuevo, True)
        ancho = Me.Width
        alto = Me.Height

    End Sub
    Private Sub frmCatalogoPeinados_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Only maximising rescales here (a drag is rescaled on ResizeEnd); any other resize,
        ' including the ones this handler makes, would rescale the window without end.
        If Me.WindowState = FormWindowState.Maximized Then
            Dim anchoNuevo, altoNuevo As Double

            anchoNuevo = Me.Width
            altoNuevo = Me.Height
            Me.Width = ancho
            Me.Height = alto
            SalesGlobals.Resizer.CambiarTamaño(Me, ancho, alto, anchoNuevo, altoNuevo, True)
            ancho = Me.Width
            alto = Me.Height
        End If
    End Sub
    Private Sub fr_Zoom1_Click(sender As Object, e As EventArgs) Handles fr_Zoom1.Click
        SalesGlobals.Resizer.ReducirResolucion(Me)

    End Sub

    Private Sub fr_Zoom2_Click(sender As Object, e As EventArgs) Handles fr_Zoom2.Click
        funcionColorear.AumentarIndicecol()
        funcionColorear.ColorearFormulario(Me)

    End Sub

    Private Sub fr_Zoom3_Click(sender As Object, e As EventArgs) Handles fr_Zoom3.Click
    End Sub

    Private Sub fr_Zoom4_Click(sender As Object, e As EventArgs) Handles fr_Zoom4.Click


    End Sub


    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub


    Private Sub cmd_Ayuda_Click(sender As Object, e As EventArgs) Handles cmd_Ayuda.Click

        ' The help file name is the title text in lower case with its spaces removed, so "Catalogo
        ' Peinados" opens Manuales\catalogopeinados.htm under the startup folder with its default
        ' program, and only if that file exists.
        If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\Manuales\" & LCase(Replace(Me.lblTitulo.Text, " ", "")) & ".htm") Then
            System.Diagnostics.Process.Start(System.Windows.Forms.Application.StartupPath & "\Manuales\" & LCase(Replace(Me.lblTitulo.Text, " ", "")) & ".htm")
        End If

    End Sub

    Private Sub frmCatalogoPeinados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.CargarFotosCatalogo()
        SalesGlobals.HidePanelIfCompany(Me.Frame4)
    End Sub

    ''' <summary>
    ''' Builds one touch-panel item whose Valor is returned to the selection handlers. Colour
    ''' arguments that are empty fall back to transparent for the button and black for the text and
    ''' frame.
    ''' </summary>
    Public Function CrearObjetoPanelPeinados(ByVal Valor As Object, ByVal TextoBoton As String, _
                              ByVal imagen As String, _
                              ByVal ColorMarcoBoton As Color, ByVal ColorLetra As Color, ByVal ColorBoton As Color, _
                              ByVal colorletralabel As Color, _
                              Optional ByVal textolabel As String = "", Optional ByVal visibleLabel As Boolean = False) As PanelTactil.ObjetoPanel

        Dim objetoNuevo As PanelTactil.ObjetoPanel


        objetoNuevo = New PanelTactil.ObjetoPanel
        objetoNuevo.VisibleLabel = visibleLabel

        ' Only names longer than 4 characters are looked for, and a missing file leaves the item
        ' without an image.
        If imagen.Length > 4 Then
            If System.IO.File.Exists(Application.StartupPath & "\imagenes\" & imagen) Then

                ' Copying into a new Bitmap lets the stream and file be closed at once, so the
                ' file can later be deleted while it is still shown.
                Using fs As New System.IO.FileStream( _
                             Application.StartupPath & "\imagenes\" & imagen, _
                             IO.FileMode.Open, IO.FileAccess.Read)
                    Using img As Image = Image.FromStream(fs)
                        objetoNuevo.ImagenPictureBox = New Bitmap(img)
                    End Using
                End Using
                objetoNuevo.MostrarImagen = True
            End If
        End If


        If ColorBoton.IsEmpty Then
            objetoNuevo.ColorBoton = Color.Transparent
        Else
            objetoNuevo.ColorBoton = ColorBoton
        End If

        objetoNuevo.AlineacionTextoLabel = ContentAlignment.BottomCenter
        If ColorLetra.IsEmpty Then
            objetoNuevo.ColorLetraLabel = Color.Black
        Else
            objetoNuevo.ColorLetraLabel = ColorLetra
        End If
        ' The button text takes ColorLetra (or black), but the label colour is replaced by
        ' colorletralabel a few lines further down.
        objetoNuevo.ColorLetraBoton = objetoNuevo.ColorLetraLabel
        objetoNuevo.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage

        If ColorMarcoBoton.IsEmpty Then
            objetoNuevo.ColorMarcoBoton = Color.Black
        Else
            objetoNuevo.ColorMarcoBoton = ColorMarcoBoton
        End If

        objetoNuevo.TextoLabel = textolabel
        objetoNuevo.FuenteTextoBoton = New Font("Comic Sans MS", 12, FontStyle.Bold)
        objetoNuevo.ColorLetraLabel = colorletralabel
        objetoNuevo.TextoBoton = TextoBoton
        ' The four anchor flags are distinct bits, so adding them gives the same value as
        ' combining them with Or.
        objetoNuevo.Anchor = AnchorStyles.Left + AnchorStyles.Top + AnchorStyles.Right + AnchorStyles.Bottom

        objetoNuevo.Valor = Valor
        Return objetoNuevo
    End Function
    ''' <summary>
    ''' Valor holds the file name relative to imagenes, and it is read before the item is disposed.
    ''' </summary>
    Private Sub panelFotos_Selecciona(ByVal sender As System.Object, ByVal objeto As PanelTactil.ObjetoPanel)

        Dim imagen As String
        imagen = objeto.Valor
        objeto.Dispose()

        ' The same copy into a Bitmap as when the item was built keeps the file unlocked, so
        ' cmdAceptar can delete it.
        Using fs As New System.IO.FileStream( _
                         Application.StartupPath & "\imagenes\" & imagen, _
                         IO.FileMode.Open, IO.FileAccess.Read)
            Using img As Image = Image.FromStream(fs)
                Me.picFoto.Image = New Bitmap(img)
            End Using
        End Using
        ' Tag keeps the full path, which cmdAceptar uses for the delete.
        Me.picFoto.Tag = Application.StartupPath & "\imagenes\" & imagen
        Me.frEliminar.Location = Me.frHijo.Location
        Me.frEliminar.Visible = True

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Me.frEliminar.Visible = False
        ' The catalogue is rebuilt because the selected item was disposed when it was picked.
        Me.CargarFotosCatalogo()

    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' Deletes the file only if it still exists, then reloads the catalogue so the deleted
        ' image is gone from the panel.
        If System.IO.File.Exists(picFoto.Tag) Then
            System.IO.File.Delete(picFoto.Tag)
        End If
        Me.CargarFotosCatalogo()
        Me.frEliminar.Visible = False
    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        ' Clears the preview so the add frame opens empty, placed over frHijo.
        Me.picFotoAlta.Image = Nothing

        Me.frAltaImagenes.Location = frHijo.Location
        Me.frAltaImagenes.Visible = True
    End Sub

    Private Sub cmdMyPC_Click(sender As Object, e As EventArgs) Handles cmdMyPC.Click
        BuscarEnPC()
    End Sub
    ''' <summary>
    ''' FilterIndex counts from 1, so the gif filter is the one selected when the dialog opens.
    ''' </summary>
    Private Sub BuscarEnPC()
        Dim Abrir As New OpenFileDialog()

        ' define el titulo
        Abrir.Title = "Buscar Imagen "

        ' carpeta inicial
        Abrir.InitialDirectory = Application.StartupPath

        ' tipo de archivos que buscara
        Abrir.Filter = "Archivos de imagen(*.bmp)|*.bmp|Archivos de imagen (*.gif)|*.gif|Archivos de imagen(*.jpg)|*.jpg|Archivos de imagen (*.png)|*.png"

        ' indice del tipo de archivo de busqueda
        Abrir.FilterIndex = 2

        ' restablecer carpeta actual previo al cerrar el dialogo
        Abrir.RestoreDirectory = True

        ' si haces clic sobre el boton Abrir del dialogo...
        If Abrir.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' empezemos a leer el archivo seleccionado
            Dim archivoSeleccionado = Abrir.FileName

            ' Only paths longer than 15 characters are shown; Tag keeps the path as the image's
            ' source.
            If archivoSeleccionado.Length > 15 Then

                Me.picFotoAlta.Tag = archivoSeleccionado

                Me.picFotoAlta.Load(archivoSeleccionado)


            End If
            ' si cancela el cuadro.
        Else

        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.frAltaImagenes.Visible = False
    End Sub

    Private Sub cmdGoogle_Click(sender As Object, e As EventArgs) Handles cmdGoogle.Click
        If ExisteConexionInternet() Then
            Me.frGoogle.Top = Me.Panel3.Top
            ' Centres the search frame across the add frame's width: for widths 800 and 400 Left
            ' becomes 200.
            Me.frGoogle.Left = Me.frAltaImagenes.Width / 2 - Me.frGoogle.Width / 2
            Me.frGoogle.Visible = True
            ' Runs the first search at once, from the first result.
            cmdBuscarGoogle_Click(sender, Nothing)
        Else
            MsgBox("", MsgBoxStyle.Exclamation, "")
        End If
    End Sub

    Private Sub cmdBuscarGoogle_Click(sender As Object, e As EventArgs) Handles cmdBuscarGoogle.Click
        ' A new search always starts again at result 1.
        iniciogoogle = 1
        BuscarImagenes()
    End Sub

    Private Sub PanelImagenes_Selecciona(ByVal sender As System.Object, ByVal objeto As PanelTactil.ObjetoPanel)

        ' Valor is an imagenWeb here; its address is loaded into the preview and kept in Tag, as
        ' BuscarEnPC does with a local path.
        Dim imagen As imagenWeb = CType(objeto.Valor, imagenWeb)

        Me.picFotoAlta.Load(imagen.url)
        Me.picFotoAlta.Tag = imagen.url
        Me.frGoogle.Visible = False

    End Sub

    Public Function ExisteConexionInternet() As Boolean

        ' The address comes from the BusquedaImagenes app setting, and the Uri and request are
        ' built before the Try, so only a failure to get a response turns into False.
        Dim uri As New Uri(System.Configuration.ConfigurationManager.AppSettings("BusquedaImagenes"))
        'Creamos una solicitud de acceso a la URL
        Dim req As System.Net.WebRequest = System.Net.WebRequest.Create(uri)

        Try

            Dim resp As System.Net.WebResponse = req.GetResponse()
            resp.Close()
            req = Nothing
            Return True

        Catch ex As Exception
            req = Nothing
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Pairs a downloaded image with its address so a panel item can carry both in Valor; both
    ''' properties are read-only and typed as Object because no type is declared.
    ''' </summary>
    Public Class imagenWeb
        Private _imagen As System.Drawing.Image
        Private _url As String

        Sub New(imagen As System.Drawing.Image, url As String)
            _imagen = imagen
            _url = url
        End Sub

        ReadOnly Property imagen
            Get
                Return _imagen
            End Get
        End Property
        ReadOnly Property url()
            Get
                Return _url
            End Get
        End Property
    End Class
    Private Sub cmdSalirGoogle_Click(sender As Object, e As EventArgs) Handles cmdSalirGoogle.Click
        Me.frGoogle.Visible = False
    End Sub
    ''' <summary>
    ''' Direction flag for CambiarImagen: True moves the bar up, False moves it down.
    ''' </summary>
    Dim progresoSubiendo As Boolean = True

    ''' <summary>
    ''' Moves pbTimer back and forth in steps of 10 between 10 and 90. The call that reaches a limit
    ''' only flips the direction, so from 80 it goes 90, 90, 80 and down. Refresh repaints at once.
    ''' </summary>
    Private Sub CambiarImagen()
        If progresoSubiendo Then
            If pbTimer.Value < 90 Then
                pbTimer.Value += 10
            Else
                progresoSubiendo = False
            End If


        Else
            If pbTimer.Value > 10 Then
                pbTimer.Value -= 10
            Else
                progresoSubiendo = True

            End If


        End If
        Me.Refresh()

    End Sub

    Private Property resultadosImg As IList(Of IImageResult)
    ''' <summary>
    ''' Position of the first result for the next search page, counting from 1.
    ''' </summary>
    Dim iniciogoogle As Integer = 1

    Private Sub cmdBuscarImagenes_Click(sender As Object, e As EventArgs) Handles cmdBuscarImagenes.Click
        ' Each press moves the start position on by the 8 results of a page: 1, 9, 17 and so on.
        iniciogoogle = iniciogoogle + 8
        BuscarImagenes()

    End Sub
End Class
