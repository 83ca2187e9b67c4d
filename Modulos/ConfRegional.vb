Imports Utilidades

Namespace ConfRegional

    Public Module Formato
        ''' <summary>The separator of the program's paths (MONO_IOMAP turns it into the local one).</summary>
        Public Const separador As String = "\"
    End Module

    ''' <summary>
    ''' The regional settings window: the language and country whose number, date and currency
    ''' formats the program uses. The choice is kept in ConfiguracionRegional and applied at once.
    ''' </summary>
    Public Class frm_Principal
        Inherits Form

        Private Shared _instancia As frm_Principal
        Private ReadOnly _conexion As OleDbConnection
        Friend WithEvents cbCultura As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(12, 12), .Width = 300}
        Friend WithEvents cmdAceptar As New Button With {.Text = "Aceptar", .Location = New Point(12, 48), .Size = New Size(100, 30)}
        Friend WithEvents cmd_Salir As New Button With {.Text = "Salir", .Location = New Point(212, 48), .Size = New Size(100, 30)}

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
            _conexion = conexion
            ClientSize = New Size(324, 90)
            Controls.AddRange({cbCultura, cmdAceptar, cmd_Salir})
            Dim culturas = Globalization.CultureInfo.GetCultures(Globalization.CultureTypes.SpecificCultures).Select(Function(c) c.Name).OrderBy(Function(n) n).ToArray()
            cbCultura.Items.AddRange(culturas)
            cbCultura.SelectedItem = Threading.Thread.CurrentThread.CurrentCulture.Name
            Dim colorear As New Colorear(conexion, disco, proc, Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
            colorear.ColorearFormulario(Me)
        End Sub

        Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String) As frm_Principal
            Get
                If _instancia Is Nothing OrElse _instancia.IsDisposed Then _instancia = New frm_Principal(conexion, disco, proc, tamaño, idioma)
                Return _instancia
            End Get
        End Property

        ''' <summary>Keeps the chosen culture and applies it to the program.</summary>
        Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
            Dim cultura = CStr(cbCultura.SelectedItem)
            If cultura Is Nothing Then Return
            Using borrar As New OleDbCommand("DELETE FROM ConfiguracionRegional", _conexion)
                borrar.ExecuteNonQuery()
            End Using
            Using insertar As New OleDbCommand("INSERT INTO ConfiguracionRegional (Cultura) VALUES (?)", _conexion)
                insertar.Parameters.Add(New OleDbParameter("", cultura))
                insertar.ExecuteNonQuery()
            End Using
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(cultura)
            Close()
        End Sub

        Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
            Close()
        End Sub
    End Class
End Namespace
