Imports Configuracion
Imports System.Data.OleDb

Namespace Global.App
Module CredentialsReader

    Public Sub ReadCredentials(ByRef LoginCli As String, ByRef PassCli As String)
        LoginCli = ""
        PassCli = ""
        Dim ConexSeg As String = ";PWD=" + Application.StartupPath + "Configuracion"
        Dim CONECTA_SEG As New OleDbConnection(ConexSeg)
        CONECTA_SEG.Open()
        Dim BD_SEG As New Utilidades.ConexionBD(CONECTA_SEG)
        Dim DtrSEG As OleDbDataReader
        DtrSEG = BD_SEG.ConsultaBD("SELECT NOMBRECLIENTE, PASSCLIENTE FROM VARIABLES")
        If DtrSEG.Read = True Then
            LoginCli = DtrSEG("NOMBRECLIENTE")
            PassCli = DtrSEG("PASSCLIENTE")
        End If
        CONECTA_SEG.Close()
    End Sub

End Module
End Namespace
