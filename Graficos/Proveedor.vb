''' <summary>
''' Holds five strings that only the constructor sets, and exposes each through a read-only
''' property, so an instance never changes after it is created. The constructor arguments map in
''' order: cod to codigo, then nombre, imagen and color, then codigocliente to codigoCliente. Since
''' every argument is a String, swapping two still compiles. No value is checked, so Nothing or
''' empty strings are stored and returned as given.
''' </summary>
Public Class Proveedor
    Private _codigo As String
    Private _nombre As String
    Private _imagen As String
    Private _color As String
    Private _codigoCliente As String
    Public Sub New(ByVal cod As String, ByVal nombre As String, ByVal imagen As String, ByVal color As String, ByVal codigocliente As String)
        _codigo = cod
        _nombre = nombre
        _imagen = imagen
        _color = color
        _codigoCliente = codigocliente
    End Sub
    Public ReadOnly Property codigo() As String
        Get
            Return _codigo
        End Get
    End Property
    Public ReadOnly Property nombre() As String
        Get
            Return _nombre
        End Get
    End Property
    Public ReadOnly Property imagen() As String
        Get
            Return _imagen
        End Get
    End Property
    Public ReadOnly Property color() As String
        Get
            Return _color
        End Get
    End Property
   
    Public ReadOnly Property codigoCliente() As String
        Get
            Return _codigoCliente
        End Get
    End Property
End Class
