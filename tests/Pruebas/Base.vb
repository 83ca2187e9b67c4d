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

    ''' <summary>
    ''' Clicks a button that opens a window modally; once that window shows, conDialogo acts on it
    ''' (and must close it). Returns the window that was opened, or Nothing.
    ''' </summary>
    Public Function PulsarConDialogo(boton As Button, conDialogo As Action(Of Form)) As Form
        Dim abierto As Form = Nothing
        Dim reloj As New Timer With {.Interval = 50}
        AddHandler reloj.Tick, Sub()
                                   abierto = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                                   If abierto IsNot Nothing Then reloj.Stop() : conDialogo(abierto)
                               End Sub
        reloj.Start()
        boton.PerformClick()
        reloj.Dispose()
        Return abierto
    End Function
End Module
