Imports Utilidades
Imports System.Data.OleDb

''' <summary>
''' The frame of the program's licence notices (frmModCaducado, frmAvisoLimite,
''' frmAvisoInfoSqlServer): a message and a button that closes it, coloured, scaled and translated
''' as frmAvisoBaseDatos is. A notice only tells: it closes and changes nothing.
''' </summary>
Public Class frmAviso
    Inherits Form

    Protected conn As OleDbConnection
    Protected discoDestino, TipoProc, fichero_idioma As String
    Protected obj_redimension As Redimensionar
    Private ancho, alto As Double

    Friend WithEvents lblMensaje As New Label With {.Location = New Point(16, 16), .Size = New Size(344, 136), .Font = New Font("Microsoft Sans Serif", 14.25!), .TextAlign = ContentAlignment.MiddleCenter, .Name = "lblMensaje"}
    Friend WithEvents cmdAceptar As New Button With {.Location = New Point(240, 168), .Size = New Size(120, 56), .Font = New Font("Microsoft Sans Serif", 11.25!), .FlatStyle = FlatStyle.Popup, .Text = "&Aceptar", .Name = "cmdAceptar"}

    Protected Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, ByVal _tam As Redimensionar, ByVal _idioma As String, ByVal mensaje As String)
        conn = conexion
        discoDestino = disco
        TipoProc = proc
        obj_redimension = _tam
        fichero_idioma = _idioma

        Name = Me.GetType.Name
        Text = "Aviso"
        ClientSize = New Size(376, 240)
        StartPosition = FormStartPosition.CenterScreen
        lblMensaje.Text = mensaje
        Controls.AddRange({lblMensaje, cmdAceptar})
        AcceptButton = cmdAceptar
        CancelButton = cmdAceptar

        Dim obj_colores As New Colorear(conn, discoDestino, TipoProc, Reflection.Assembly.GetExecutingAssembly.GetName.Name + "_" + Me.GetType.ToString)
        obj_colores.ColorearFormulario(Me)
        obj_redimension.ObtenerDimensiones(ancho, alto)
        obj_redimension.CambiarTamaño(Me, Me.Width, Me.Height, ancho, alto)
        If Not _idioma.Trim = "" And Not _idioma.Trim = "Español" Then
            Dim objIdioma As New Idiomas
            objIdioma.TraducirFormulario(conn, Me)
        End If
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Me.Close()
    End Sub
End Class
