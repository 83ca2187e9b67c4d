''' <summary>
''' Paints a form with a colour scheme. Each form (named by its key) keeps the index of its scheme
''' in the table utlColores; AumentarIndicecol moves it to the next scheme.
''' </summary>
Public Class Colorear
    ''' <summary>The base colour of each scheme; the other colours of a scheme derive from it.</summary>
    Private Shared ReadOnly Bases As Color() = {
        Color.FromArgb(39, 45, 74), Color.FromArgb(73, 79, 108), Color.FromArgb(210, 210, 215), Color.FromArgb(20, 70, 110),
        Color.FromArgb(30, 95, 60), Color.FromArgb(110, 40, 40), Color.FromArgb(90, 60, 120), Color.FromArgb(60, 60, 60),
        Color.FromArgb(0, 105, 120), Color.FromArgb(130, 80, 20), Color.FromArgb(120, 30, 90), Color.FromArgb(45, 110, 150),
        Color.FromArgb(235, 235, 225)}

    Private ReadOnly _conexion As OleDbConnection
    Private ReadOnly _clave As String
    Private _indice As Integer

    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, claveFormulario As String)
        _conexion = conexion
        _clave = claveFormulario
        _indice = LeerIndice()
    End Sub

    Private Function Comando(sql As String, ParamArray valores() As Object) As OleDbCommand
        Dim cmd As New OleDbCommand(sql, _conexion)
        For Each v In valores
            cmd.Parameters.Add(New OleDbParameter("", v))
        Next
        Return cmd
    End Function

    Private Function LeerIndice() As Integer
        Dim v = Comando("SELECT Indice FROM utlColores WHERE Formulario = ?", _clave).ExecuteScalar()
        If v Is Nothing OrElse IsDBNull(v) Then Return 0
        Return CInt(v) Mod Bases.Length
    End Function

    Public Function ObtenerIndicecol() As Integer
        Return _indice
    End Function

    ''' <summary>Moves this form to the next colour scheme and stores it.</summary>
    Public Sub AumentarIndicecol()
        _indice = (_indice + 1) Mod Bases.Length
        If Comando("UPDATE utlColores SET Indice = ? WHERE Formulario = ?", _indice, _clave).ExecuteNonQuery() = 0 Then
            Comando("INSERT INTO utlColores (Formulario, Indice) VALUES (?, ?)", _clave, _indice).ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>Whether the user may change the data of the named form: not when utlPermisos restricts it.</summary>
    Public Function ObtenerRestriccionModificar(nombreFormulario As String) As Boolean
        Dim v = Comando("SELECT RestringirModificar FROM utlPermisos WHERE Formulario = ?", nombreFormulario).ExecuteScalar()
        Return Not (v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso CBool(v))
    End Function

    Private ReadOnly Property Base As Color
        Get
            Return Bases(_indice)
        End Get
    End Property

    Private ReadOnly Property Claro As Boolean
        Get
            Return Base.GetBrightness() > 0.6
        End Get
    End Property

    Private Shared Function Mezcla(c As Color, con As Color, parte As Double) As Color
        Return Color.FromArgb(CInt(c.R + (CInt(con.R) - c.R) * parte), CInt(c.G + (CInt(con.G) - c.G) * parte), CInt(c.B + (CInt(con.B) - c.B) * parte))
    End Function

    Private Function Hacia(parte As Double) As Color
        Return Mezcla(Base, If(Claro, Color.Black, Color.White), parte)
    End Function

    Public Function ObtenerColorPadre() As Color
        Return Base
    End Function

    Public Function ObtenercolorHijo() As Color
        Return Hacia(0.15)
    End Function

    Public Function ObtenercolorNieto() As Color
        Return Hacia(0.3)
    End Function

    Public Function ObtenercolorBisNieto() As Color
        Return Hacia(0.45)
    End Function

    Public Function Obtenercolorletra() As Color
        Return If(Claro, Color.Black, Color.White)
    End Function

    Public Function ObtenerColor_Foco() As Color
        Return Color.LightYellow
    End Function

    Public Function ObtenercolorTextBox() As Color
        Return Color.White
    End Function

    Public Function ObtenercolorFondoBoton() As Color
        Return Hacia(0.25)
    End Function

    Public Function ObtenerColor_Resalto() As Color
        Return Mezcla(Base, Color.Orange, 0.6)
    End Function

    Public Function ObtenerColor_MarcoBoton() As Color
        Return Hacia(0.6)
    End Function

    Public Function ObtenerColor_Barras() As Color
        Return Mezcla(Base, Color.Black, 0.3)
    End Function

    Public Function ObtenercolorZoom1() As Color
        Return Hacia(0.1)
    End Function

    Public Function ObtenercolorZoom2() As Color
        Return Hacia(0.2)
    End Function

    Public Function ObtenercolorZoom3() As Color
        Return Hacia(0.35)
    End Function

    Public Function ObtenercolorZoom4() As Color
        Return Hacia(0.5)
    End Function

    ''' <summary>
    ''' Walks the form's controls: the form takes the parent colour, each level of containers the
    ''' next (child, grandchild, great-grandchild), buttons the button colours and border, text
    ''' boxes the text-box colour, and every control the letter colour.
    ''' </summary>
    Public Sub ColorearFormulario(ByRef frm As Form)
        frm.BackColor = ObtenerColorPadre()
        frm.ForeColor = Obtenercolorletra()
        ColorearHijos(frm, 1)
    End Sub

    Private Sub ColorearHijos(padre As Control, nivel As Integer)
        Dim fondos = {ObtenercolorHijo(), ObtenercolorNieto(), ObtenercolorBisNieto()}
        For Each c As Control In padre.Controls
            If TypeOf c Is Button Then
                Dim b = CType(c, Button)
                b.BackColor = ObtenercolorFondoBoton()
                b.FlatAppearance.BorderColor = ObtenerColor_MarcoBoton()
            ElseIf TypeOf c Is TextBoxBase OrElse TypeOf c Is ComboBox Then
                c.BackColor = ObtenercolorTextBox()
                c.ForeColor = Color.Black
                Continue For
            ElseIf TypeOf c Is Panel OrElse TypeOf c Is GroupBox OrElse TypeOf c Is TabPage Then
                c.BackColor = fondos(Math.Min(nivel, fondos.Length) - 1)
            End If
            c.ForeColor = Obtenercolorletra()
            ColorearHijos(c, nivel + 1)
        Next
    End Sub
End Class
