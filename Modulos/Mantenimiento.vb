Namespace Mantenimiento

    ''' <summary>
    ''' A maintenance window of the program's other modules (employees, sections, payment methods,
    ''' sizes, colours, workshops, seasons, breeds, books' genres…) that the maintenance menu (024)
    ''' opens through Instance and that exists nowhere in the parts. Only its opening is called:
    ''' one window of each kind, built on the first call and brought to the front on the later ones,
    ''' titled with its module's name and coloured with its own scheme.
    ''' </summary>
    Public Class VentanaMantenimiento(Of T As {VentanaMantenimiento(Of T), New})
        Inherits Form

        Private Shared _instancia As T

        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Utilidades.Redimensionar, idioma As String) As T
            Get
                If _instancia Is Nothing OrElse _instancia.IsDisposed Then
                    _instancia = New T()
                    _instancia.Iniciar(conexion, disco, proc)
                Else
                    _instancia.Activate()
                End If
                Return _instancia
            End Get
        End Property

        Private Sub Iniciar(conexion As OleDbConnection, disco As String, proc As String)
            Name = GetType(T).Name
            Text = GetType(T).Namespace
            ClientSize = New Size(640, 480)
            StartPosition = FormStartPosition.CenterScreen
            Dim colorear As New Utilidades.Colorear(conexion, disco, proc, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & GetType(T).ToString)
            colorear.ColorearFormulario(Me)
        End Sub
    End Class
End Namespace
