''' <summary>
''' Elemento que las demás partes crean, configuran y pasan a PanelTactil.MostrarLista. Valor
''' guarda el dato del llamador; ClickBoton lo devuelve al pulsar el botón o su imagen.
''' </summary>
Public Class ObjetoPanel
    Inherits BotonInterno

    Private _VisibleLabel As Boolean = True
    Private _MostrarImagen As Boolean = True

    Public Event ClickBoton(sender As Object, e As ObjetoPanel)
    Public Event MouseMouveBoton(sender As Object, e As MouseEventArgs)

    Public Property Valor As Object

    Public Property TextoBoton As String
        Get
            Return Boton.Text
        End Get
        Set(value As String)
            Boton.Text = value
        End Set
    End Property

    Public Property FuenteTextoBoton As Font
        Get
            Return Boton.Font
        End Get
        Set(value As Font)
            Boton.Font = value
        End Set
    End Property

    Public Property ColorLetraBoton As Color
        Get
            Return Boton.ForeColor
        End Get
        Set(value As Color)
            Boton.ForeColor = value
        End Set
    End Property

    Public Property ColorMarcoBoton As Color
        Get
            Return Boton.FlatAppearance.BorderColor
        End Get
        Set(value As Color)
            Boton.FlatAppearance.BorderColor = value
        End Set
    End Property

    Public Property TextoLabel As String
        Get
            Return Etiqueta.Text
        End Get
        Set(value As String)
            Etiqueta.Text = value
        End Set
    End Property

    Public Property ColorLetraLabel As Color
        Get
            Return Etiqueta.ForeColor
        End Get
        Set(value As Color)
            Etiqueta.ForeColor = value
        End Set
    End Property

    Public Property AlineacionTextoLabel As ContentAlignment
        Get
            Return Etiqueta.TextAlign
        End Get
        Set(value As ContentAlignment)
            Etiqueta.TextAlign = value
        End Set
    End Property

    Public Property VisibleLabel As Boolean
        Get
            Return _VisibleLabel
        End Get
        Set(value As Boolean)
            _VisibleLabel = value
            Etiqueta.Visible = value
        End Set
    End Property

    Public Property ImagenPictureBox As Image
        Get
            Return Imagen.Image
        End Get
        Set(value As Image)
            Imagen.Image = value
            MostrarImagen = _MostrarImagen
        End Set
    End Property

    ''' <summary>
    ''' La imagen se ve solo si hay una y esta propiedad es True.
    ''' </summary>
    Public Property MostrarImagen As Boolean
        Get
            Return _MostrarImagen
        End Get
        Set(value As Boolean)
            _MostrarImagen = value
            Imagen.Visible = value AndAlso Imagen.Image IsNot Nothing
        End Set
    End Property

    Public Property ModoTamañoImagenPictureBox As PictureBoxSizeMode
        Get
            Return Imagen.SizeMode
        End Get
        Set(value As PictureBoxSizeMode)
            Imagen.SizeMode = value
        End Set
    End Property

    Private Sub Boton_Click(sender As Object, e As EventArgs) Handles Boton.Click, Imagen.Click
        RaiseEvent ClickBoton(Me, Me)
    End Sub

    Private Sub Boton_MouseMove(sender As Object, e As MouseEventArgs) Handles Boton.MouseMove
        RaiseEvent MouseMouveBoton(Me, e)
    End Sub
End Class
