' Notice form that opens with the caller's database connection, drive, process type, resize object
' and language. The constructor colours the form, stores its palette, resizes it, takes the
' database name from the connection and then translates. The buy button passes the same context to
' a modal SQL Server information form, and the other button closes the notice.
Imports Utilidades
Imports System.IO
Imports System.Data.OleDb

Public Class frmAvisoBaseDatos
#Region " ---------- Variables globales -------------"
    Private conn As OleDbConnection
    Private obj_redimension As Redimensionar
    Private obj_colores As Colorear
    Private fichero_idioma As String
    Private objIdioma As Idiomas

    Private ancho, alto As Double

    Dim nombreBD, discoDestino, TipoProc As String

    Dim cont_dentro_empresa As Integer = 1180
    Dim array_colores(3) As Color
#End Region
#Region " ---------- Constructor -------------"
    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, _
                   ByVal proc As String, ByVal _tam As Redimensionar, ByVal _idioma As String)
        InitializeComponent()
        conn = conexion
        discoDestino = disco
        TipoProc = proc
        obj_redimension = _tam
        fichero_idioma = _idioma

        '**************************  Colores
        obj_colores = New Colorear(conn, discoDestino, TipoProc, _
                                          Reflection.Assembly.GetExecutingAssembly.GetName.Name + "_" + Me.GetType.ToString)
        obj_colores.ColorearFormulario(Me)
        ' The four palette colours are read from obj_colores, so this must follow its creation.
        ClrearArrayColores()
        '*************************  Traducir
        obj_redimension.ObtenerDimensiones(ancho, alto)
        obj_redimension.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto)

        nombreBD = obtenerNombreBD()

        Traducir(_idioma)
    End Sub
#End Region

#Region " ------------------ Métodos privados  --------------"
    Private Sub ClrearArrayColores()
        array_colores(0) = obj_colores.ObtenerColorPadre
        array_colores(1) = obj_colores.ObtenercolorHijo
        array_colores(2) = obj_colores.ObtenercolorNieto
        array_colores(3) = obj_colores.ObtenercolorBisNieto
    End Sub
    Public Function obtenerNombreBD() As String
        Dim nombre As String = ""

        ' Takes the file name of DataSource up to its first dot; for example
        ' "C:\datos\empresa.mdb" gives "empresa", returned as "EMPRESA".
        nombre = Split(System.IO.Path.GetFileName(conn.DataSource), ".")(0)
        Return UCase(nombre)

    End Function
    Private Sub Traducir(ByVal idioma As String)
        ' Both checks trim the value, so a blank or "Español" language leaves the form
        ' untranslated.
        If Not idioma.Trim = "" And Not idioma.Trim = "Español" Then
            objIdioma = New Idiomas
            objIdioma.TraducirFormulario(conn, Me)

        End If
    End Sub

#End Region

#Region "---------------- Eventos ------------------"
    Private Sub cmdComprar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdComprar.Click
        Dim frmInfoSqlServer As New frmAvisoInfoSqlServer(conn, discoDestino, TipoProc, obj_redimension, fichero_idioma)
        frmInfoSqlServer.ShowDialog()
        ' ShowDialog does not dispose a form when it closes, so it is disposed here.
        frmInfoSqlServer.Dispose()
    End Sub
   
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

#End Region

End Class
