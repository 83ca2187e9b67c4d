''' <summary>
''' Celda de las páginas de PanelTactil: un botón que ocupa la celda, una etiqueta debajo y una
''' imagen dentro del botón. PanelTactil convierte a este tipo cada control que coloca en una
''' página para poner MostrarBoton al pulsar "COLOR / SIN COLOR".
''' </summary>
Public Class BotonInterno
    Inherits UserControl

    Protected WithEvents Boton As New Button
    Protected WithEvents Imagen As New PictureBox
    Protected Etiqueta As New Label
    Private _MostrarBoton As Boolean = True
    Private _ColorBoton As Color = SystemColors.Control

    Sub New()
        Boton.Dock = DockStyle.Fill
        Boton.FlatStyle = FlatStyle.Flat
        Imagen.Dock = DockStyle.Fill
        Imagen.BackColor = Color.Transparent
        Imagen.Visible = False
        Etiqueta.Dock = DockStyle.Bottom
        Etiqueta.Height = 20
        Boton.Controls.Add(Imagen)
        ' El botón se añade primero para que la etiqueta se acople abajo y él llene el resto.
        Controls.Add(Boton)
        Controls.Add(Etiqueta)
    End Sub

    ''' <summary>
    ''' Con True el botón se pinta con ColorBoton; con False se pinta sin color.
    ''' </summary>
    Public Property MostrarBoton As Boolean
        Get
            Return _MostrarBoton
        End Get
        Set(value As Boolean)
            _MostrarBoton = value
            Boton.BackColor = If(value, _ColorBoton, SystemColors.Control)
        End Set
    End Property

    Public Property ColorBoton As Color
        Get
            Return _ColorBoton
        End Get
        Set(value As Color)
            _ColorBoton = value
            MostrarBoton = _MostrarBoton
        End Set
    End Property
End Class
