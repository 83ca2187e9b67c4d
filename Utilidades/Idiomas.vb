''' <summary>
''' Translates a form: the texts of its controls for the chosen language (UltimaConexion.Idioma)
''' come from the table Traducciones, by form and control name.
''' </summary>
Public Class Idiomas
    Public Const CASTELLANO As String = "es"

    Public Sub TraducirFormulario(conexion As OleDbConnection, ByRef frm As Form)
        Dim idioma = New OleDbCommand("SELECT Idioma FROM UltimaConexion", conexion).ExecuteScalar()
        If idioma Is Nothing OrElse IsDBNull(idioma) Then Return
        Dim cmd As New OleDbCommand("SELECT Control, Texto FROM Traducciones WHERE Formulario = ? AND Idioma = ?", conexion)
        cmd.Parameters.Add(New OleDbParameter("", frm.Name))
        cmd.Parameters.Add(New OleDbParameter("", CStr(idioma)))
        Using r = cmd.ExecuteReader()
            While r.Read()
                Dim nombre = CStr(r("Control"))
                Dim texto = If(IsDBNull(r("Texto")), "", CStr(r("Texto")))
                If nombre = frm.Name Then
                    frm.Text = texto
                Else
                    For Each c In frm.Controls.Find(nombre, True)
                        c.Text = texto
                    Next
                End If
            End While
        End Using
    End Sub
End Class
