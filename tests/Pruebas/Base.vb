''' <summary>A fresh data file made by the start from its schema, and its connection.</summary>
Public Module Base
    Public Function Nueva() As ConexionBD
        Dim ruta = ConexionBD.RutaBaseDatos()
        IO.File.Delete(ruta)
        TPV.Inicio.CrearBaseDatos(ruta)
        Return ConexionBD.AbrirConexion()
    End Function

    ''' <summary>Runs an event handler of a form by name, as a click or key press would.</summary>
    Public Sub Lanzar(objeto As Object, metodo As String, ParamArray argumentos() As Object)
        objeto.GetType().GetMethod(metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(objeto, argumentos)
    End Sub

    Public Function Campo(objeto As Object, nombre As String) As Object
        Return objeto.GetType().GetField(nombre, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(objeto)
    End Function
End Module
