Imports Utilidades

Namespace Facturas

    ''' <summary>The invoices window, which 009's settings open where the new invoices are in use (see VentanaModulo).</summary>
    Public Class frm_Facturas
        Inherits VentanaModulo(Of frm_Facturas)

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
            MyBase.New(conexion, disco, proc, tamaño, idioma)
        End Sub
    End Class

    ''' <summary>The older invoice register, which 009's settings open otherwise (see VentanaModulo).</summary>
    Public Class frm_RegistroFacturas
        Inherits VentanaModulo(Of frm_RegistroFacturas)

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
            MyBase.New(conexion, disco, proc, tamaño, idioma)
        End Sub
    End Class
End Namespace
