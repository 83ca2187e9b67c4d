' Stand-in for the chart control of System.Windows.Forms.DataVisualization (Charting.Chart and the
' classes it is built from), with only the members that the program calls. Mono's own copy of
' that assembly is unfinished: its Chart throws NotImplementedException as soon as a designer
' builds one. This one draws what the program binds: one bar per row of the data source for each
' series (its X and Y columns), side by side, with the values over the bars, the title above and
' the series names as the legend.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum AxisEnabled
        [False] = 2
    End Enum

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly Colores As Color() = {Color.SteelBlue, Color.DarkOrange, Color.SeaGreen, Color.Firebrick}

        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public ReadOnly Property Series As New SeriesCollection
        Public ReadOnly Property Titles As New TitleCollection
        Public Property DataSource As Object

        Public Sub New()
            DoubleBuffered = True
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>The rows bound: a DataTable (or its view) as the program hands it.</summary>
        Private Function Filas() As List(Of DataRow)
            Dim tabla = TryCast(DataSource, DataTable)
            If tabla Is Nothing AndAlso TypeOf DataSource Is DataView Then tabla = CType(DataSource, DataView).Table
            Return If(tabla Is Nothing, New List(Of DataRow), tabla.Rows.Cast(Of DataRow)().ToList())
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim arriba = 10
            For Each t In Titles
                g.DrawString(t.Text, Font, Brushes.Black, 10, arriba)
                arriba += Font.Height + 4
            Next
            Dim series = Me.Series.Where(Function(s) s.YValueMembers <> "").ToList()
            Dim filas = Me.Filas()
            For i = 0 To series.Count - 1
                g.FillRectangle(New SolidBrush(Colores(i Mod Colores.Length)), Width - 150, arriba + i * 20, 12, 12)
                g.DrawString(series(i).Name, Font, Brushes.Black, Width - 132, arriba + i * 20)
            Next
            If series.Count = 0 OrElse filas.Count = 0 Then Return
            Dim valores = filas.Select(Function(f) series.Select(Function(s) Valor(f(s.YValueMembers))).ToList()).ToList()
            Dim maximo = Math.Max(1.0, valores.SelectMany(Function(v) v).Max())
            Dim alto = Height - arriba - 50
            Dim anchoGrupo = (Width - 180) / filas.Count
            Dim anchoBarra = anchoGrupo * 0.8 / series.Count
            For f = 0 To filas.Count - 1
                Dim x0 = 10 + f * anchoGrupo + anchoGrupo * 0.1
                For s = 0 To series.Count - 1
                    Dim h = CSng(alto * valores(f)(s) / maximo)
                    Dim x = CSng(x0 + s * anchoBarra)
                    Dim y = Height - 30 - h
                    g.FillRectangle(New SolidBrush(Colores(s Mod Colores.Length)), x, y, CSng(anchoBarra) - 2, h)
                    If series(s).IsValueShownAsLabel Then g.DrawString(valores(f)(s).ToString(), Font, New SolidBrush(series(s).LabelForeColor), x, y - Font.Height)
                Next
                If series(0).XValueMember <> "" Then g.DrawString(CStr(filas(f)(series(0).XValueMember)), Font, Brushes.Black, CSng(x0), Height - 26)
            Next
        End Sub

        Private Shared Function Valor(v As Object) As Double
            Dim d As Double
            Return If(Not IsDBNull(v) AndAlso Double.TryParse(Convert.ToString(v), d), d, 0)
        End Function
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)

        Public Overloads Function Add(nombre As String) As Series
            Dim s As New Series With {.Name = nombre}
            Add(s)
            Return s
        End Function
    End Class

    Public Class TitleCollection
        Inherits Collection(Of Title)

        Public Overloads Function Add(texto As String) As Title
            Dim t As New Title With {.Text = texto}
            Add(t)
            Return t
        End Function
    End Class

    Public Class Series
        Public Property Name As String = ""
        Public Property XValueMember As String = ""
        Public Property YValueMembers As String = ""
        Public Property IsValueShownAsLabel As Boolean
        Public Property LabelForeColor As Color = Color.Black
    End Class

    Public Class Title
        Public Property Text As String = ""
    End Class

    Public Class Legend
        Public Property Name As String = ""
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property AxisY2 As New Axis
    End Class

    Public Class Axis
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MajorTickMark As New TickMark
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public Property Interval As Double
        Public Property Enabled As AxisEnabled
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
    End Class

    Public Class TickMark
        Public Property Enabled As Boolean = True
    End Class

    Public Class LabelStyle
        Public Property Enabled As Boolean = True
    End Class
End Namespace
