' Stand-in for LiveSwitch.TextControl.Editor, a WYSIWYG HTML editor control that no registry
' serves. It keeps only the members that the program sets and reads: the user writes plain text in
' a text box, and the body is handed out as HTML (escaped, line breaks as <br />); HTML that is set
' is shown as its text.
Imports System.Net
Imports System.Text.RegularExpressions

Namespace Global.LiveSwitch.TextControl

    ''' <summary>The HTML font sizes (1 to 7) of the editor's text.</summary>
    Public Enum FontSize
        Three = 3
    End Enum

    Public Class Editor
        Inherits UserControl

        Private Shared ReadOnly Puntos As Single() = {8, 10, 12, 14, 18, 24, 36}
        Private ReadOnly _texto As New TextBox With {.Multiline = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Vertical, .AcceptsReturn = True, .Name = "texto"}
        Private _tamaño As FontSize = FontSize.Three

        Public Sub New()
            Controls.Add(_texto)
        End Sub

        ''' <summary>The body as HTML: the text written, escaped, with its line breaks as &lt;br /&gt;.</summary>
        Public Property BodyHtml As String
            Get
                Return WebUtility.HtmlEncode(_texto.Text).Replace(vbCrLf, vbLf).Replace(vbLf, "<br />")
            End Get
            Set(value As String)
                Dim texto = Regex.Replace(If(value, ""), "<br\s*/?>", vbCrLf, RegexOptions.IgnoreCase)
                _texto.Text = WebUtility.HtmlDecode(Regex.Replace(texto, "<[^>]*>", ""))
            End Set
        End Property

        ''' <summary>The body as plain text.</summary>
        Public Property BodyText As String
            Get
                Return _texto.Text
            End Get
            Set(value As String)
                _texto.Text = If(value, "")
            End Set
        End Property

        ''' <summary>The whole document: the body inside html and body tags; setting it keeps its body.</summary>
        Public Property Html As String
            Get
                Return "<html><head></head><body>" & BodyHtml & "</body></html>"
            End Get
            Set(value As String)
                Dim cuerpo = Regex.Match(If(value, ""), "<body[^>]*>(.*)</body>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                BodyHtml = If(cuerpo.Success, cuerpo.Groups(1).Value, value)
            End Set
        End Property

        ''' <summary>The document as the underlying browser names it: the same as Html.</summary>
        Public Property DocumentText As String
            Get
                Return Html
            End Get
            Set(value As String)
                Html = value
            End Set
        End Property

        Public Property BodyBackgroundColor As Color
            Get
                Return _texto.BackColor
            End Get
            Set(value As Color)
                _texto.BackColor = value
            End Set
        End Property

        Public Property EditorBackColor As Color
            Get
                Return BackColor
            End Get
            Set(value As Color)
                BackColor = value
            End Set
        End Property

        Public Property EditorForeColor As Color
            Get
                Return _texto.ForeColor
            End Get
            Set(value As Color)
                _texto.ForeColor = value
            End Set
        End Property

        Public Property FontSize As FontSize
            Get
                Return _tamaño
            End Get
            Set(value As FontSize)
                _tamaño = value
                _texto.Font = New Font(_texto.Font.FontFamily, Puntos(CInt(value) - 1))
            End Set
        End Property
    End Class
End Namespace
