' Shows and saves the user's choice among eight background color schemes on the main form.
' coloresfondo reads the selected scheme number from the shared _configValue field, marks that
' scheme's label in red, and paints each of the eight swatches with an RGB value read from the
' colores table through _dbConnection. The click handlers set _configValue, write it to
' COLOR_FONDO in the USUARIO table, and then call coloresfondo so the screen shows the saved
' choice. _configValue has to be assigned before both the update and the redraw, since each of
' them reads it.
Imports System.Data.OleDb

Partial Public Class frm_Principal
    Inherits Form

#Region "Declaraciones"

#End Region

    ''' <summary>
    ''' Redraws the scheme picker from _configValue and the colores table, and has no parameters or
    ''' return value; each click handler calls it after saving a choice.
    ''' </summary>
    Sub coloresfondo()

        ' Puts lb_color_actual 9 pixels to the left of Label15's right edge. For example,
        ' Label15.Left 20 and Width 100 give lb_color_actual.Left 111.
        lb_color_actual.Left = Label15.Left + Label15.Width - 9

        ' These are separate If blocks, and only one of them can match. A value from 1 to 8 makes
        ' that label red, turns the other seven black and copies its text into lb_color_actual.
        ' Any other value leaves every label and lb_color_actual as they were.
        If _configValue = 1 Then
            Lb_color1.ForeColor = Color.Red
            Lb_color2.ForeColor = Color.Black
            Lb_color3.ForeColor = Color.Black
            Lb_color4.ForeColor = Color.Black
            Lb_color5.ForeColor = Color.Black
            Lb_color6.ForeColor = Color.Black
            Lb_color7.ForeColor = Color.Black
            Lb_color8.ForeColor = Color.Black
            lb_color_actual.Text = Lb_color1.Text
        End If

        If _configValue = 2 Then
            Lb_color1.ForeColor = Color.Black
            Lb_color2.ForeColor = Color.Red
            Lb_color3.ForeColor = Color.Black
            Lb_color4.ForeColor = Color.Black
            Lb_color5.ForeColor = Color.Black
            Lb_color6.ForeColor = Color.Black
            Lb_color7.ForeColor = Color.Black
            Lb_color8.ForeColor = Color.Black
            Lb_color8.ForeColor = Color.Black
            lb_color_actual.Text = Lb_color2.Text
        End If

        If _configValue = 3 Then
            Lb_color1.ForeColor = Color.Black
            Lb_color2.ForeColor = Color.Black
            Lb_color3.ForeColor = Color.Red
            Lb_color4.ForeColor = Color.Black
            Lb_color5.ForeColor = Color.Black
            Lb_color6.ForeColor = Color.Black
            Lb_color7.ForeColor = Color.Black
            Lb_color8.ForeColor = Color.Black
            lb_color_actual.Text = Lb_color3.Text
        End If

        If _configValue = 4 Then
            Lb_color1.ForeColor = Color.Black
            Lb_color2.ForeColor = Color.Black
            Lb_color3.ForeColor = Color.Black
            Lb_color4.ForeColor = Color.Red
            Lb_color5.ForeColor = Color.Black
            Lb_color6.ForeColor = Color.Black
            Lb_color7.ForeColor = Color.Black
            Lb_color8.ForeColor = Color.Black
            lb_color_actual.Text = Lb_color4.Text
        End If

        If _configValue = 5 Then
            Lb_color1.ForeColor = Color.Black
            Lb_color2.ForeColor = Color.Black
            Lb_color3.ForeColor = Color.Black
            Lb_color4.ForeColor = Color.Black
            Lb_color5.ForeColor = Color.Red
            Lb_color6.ForeColor = Color.Black
            Lb_color7.ForeColor = Color.Black
            Lb_color8.ForeColor = Color.Black
            lb_color_actual.Text = Lb_color5.Text
        End If

        If _configValue = 6 Then
            Lb_color1.ForeColor = Color.Black
            Lb_color2.ForeColor = Color.Black
            Lb_color3.ForeColor = Color.Black
            Lb_color4.ForeColor = Color.Black
            Lb_color5.ForeColor = Color.Black
            Lb_color6.ForeColor = Color.Red
            Lb_color7.ForeColor = Color.Black
            Lb_color8.ForeColor = Color.Black
            lb_color_actual.Text = Lb_color6.Text
        End If

        If _configValue = 7 Then
            Lb_color1.ForeColor = Color.Black
            Lb_color2.ForeColor = Color.Black
            Lb_color3.ForeColor = Color.Black
            Lb_color4.ForeColor = Color.Black
            Lb_color5.ForeColor = Color.Black
            Lb_color6.ForeColor = Color.Black
            Lb_color7.ForeColor = Color.Red
            Lb_color8.ForeColor = Color.Black
            lb_color_actual.Text = Lb_color7.Text
        End If

        If _configValue = 8 Then
            Lb_color1.ForeColor = Color.Black
            Lb_color2.ForeColor = Color.Black
            Lb_color3.ForeColor = Color.Black
            Lb_color4.ForeColor = Color.Black
            Lb_color5.ForeColor = Color.Black
            Lb_color6.ForeColor = Color.Black
            Lb_color7.ForeColor = Color.Black
            Lb_color8.ForeColor = Color.Red
            lb_color_actual.Text = Lb_color8.Text
        End If

        ' Each value of i is used both as the id_color key and as the number of the swatch
        ' txt_colorN that receives its color.
        For i As Integer = 1 To 8

            '------consulta de la tabla de colores----------------

            Dim Consulta_color As String = "Select * From colores where colores.id_color = " & i

            ' i is an Integer, so the id is placed into the SQL without quotes, for example "...
            ' where colores.id_color = 3".
            Dim lee_color As OleDbDataReader = _dbConnection.ConsultaBD(Consulta_color)

            ' When no row exists for this id, the matching swatch keeps whatever BackColor it
            ' already had.
            If lee_color.Read Then

                If i = 1 Then

                    ' The value goes into the shared _colorValue field, not a local. After the
                    ' loop that field holds the text from the last row that was read.
                    _colorValue = IIf((IsDBNull(lee_color("valor_color"))), 0, lee_color("valor_color"))

                    Dim lbl As String = _colorValue

                    ' valor_color is expected to be text with three comma-separated parts. For
                    ' example, "0,128,255" splits into {"0","128","255"}, and the three parts go
                    ' to FromArgb as red, green and blue.
                    Dim str() As String = lbl.Split(",")
                    Dim valor1 As String = str(0)
                    Dim valor2 As String = str(1)
                    Dim valor3 As String = str(2)

                    ' The three strings are converted to Integer when passed to FromArgb, and each
                    ' must be between 0 and 255 or FromArgb throws an ArgumentException. The
                    ' three-argument overload always produces an opaque color with alpha 255.
                    txt_color1.BackColor = Color.FromArgb(valor1, valor2, valor3)

                End If

                ' Swatches 2 to 8 repeat the same read, split and FromArgb steps as swatch 1, and
                ' differ only in the TextBox they paint.
                If i = 2 Then

                    _colorValue = IIf((IsDBNull(lee_color("valor_color"))), 0, lee_color("valor_color"))

                    Dim lbl As String = _colorValue

                    Dim str() As String = lbl.Split(",")
                    Dim valor1 As String = str(0)
                    Dim valor2 As String = str(1)
                    Dim valor3 As String = str(2)

                    txt_color2.BackColor = Color.FromArgb(valor1, valor2, valor3)

                End If

                If i = 3 Then

                    _colorValue = IIf((IsDBNull(lee_color("valor_color"))), 0, lee_color("valor_color"))

                    Dim lbl As String = _colorValue

                    Dim str() As String = lbl.Split(",")
                    Dim valor1 As String = str(0)
                    Dim valor2 As String = str(1)
                    Dim valor3 As String = str(2)

                    txt_color3.BackColor = Color.FromArgb(valor1, valor2, valor3)

                End If

                If i = 4 Then

                    _colorValue = IIf((IsDBNull(lee_color("valor_color"))), 0, lee_color("valor_color"))

                    Dim lbl As String = _colorValue

                    Dim str() As String = lbl.Split(",")
                    Dim valor1 As String = str(0)
                    Dim valor2 As String = str(1)
                    Dim valor3 As String = str(2)

                    txt_color4.BackColor = Color.FromArgb(valor1, valor2, valor3)

                End If

                If i = 5 Then

                    _colorValue = IIf((IsDBNull(lee_color("valor_color"))), 0, lee_color("valor_color"))

                    Dim lbl As String = _colorValue

                    Dim str() As String = lbl.Split(",")
                    Dim valor1 As String = str(0)
                    Dim valor2 As String = str(1)
                    Dim valor3 As String = str(2)

                    txt_color5.BackColor = Color.FromArgb(valor1, valor2, valor3)

                End If

                If i = 6 Then

                    _colorValue = IIf((IsDBNull(lee_color("valor_color"))), 0, lee_color("valor_color"))

                    Dim lbl As String = _colorValue

                    Dim str() As String = lbl.Split(",")
                    Dim valor1 As String = str(0)
                    Dim valor2 As String = str(1)
                    Dim valor3 As String = str(2)

                    txt_color6.BackColor = Color.FromArgb(valor1, valor2, valor3)

                End If

                If i = 7 Then

                    _colorValue = IIf((IsDBNull(lee_color("valor_color"))), 0, lee_color("valor_color"))

                    Dim lbl As String = _colorValue

                    Dim str() As String = lbl.Split(",")
                    Dim valor1 As String = str(0)
                    Dim valor2 As String = str(1)
                    Dim valor3 As String = str(2)

                    txt_color7.BackColor = Color.FromArgb(valor1, valor2, valor3)

                End If

                If i = 8 Then

                    _colorValue = IIf((IsDBNull(lee_color("valor_color"))), 0, lee_color("valor_color"))

                    Dim lbl As String = _colorValue

                    Dim str() As String = lbl.Split(",")
                    Dim valor1 As String = str(0)
                    Dim valor2 As String = str(1)
                    Dim valor3 As String = str(2)

                    txt_color8.BackColor = Color.FromArgb(valor1, valor2, valor3)

                End If


            End If

            ' The reader is closed at the end of every pass, whether or not a row was found, so
            ' each query's reader is released before the next query runs.
            lee_color.Close()

        Next


    End Sub

    ''' <summary>
    ''' Handles a click on either the first swatch or its label, so both controls select scheme 1.
    ''' </summary>
    Private Sub SaveColorScheme1(sender As Object, e As EventArgs) Handles txt_color1.Click, Lb_color1.Click
        ' This is set before the update so the stored COLOR_FONDO matches it. It is also set before
        ' coloresfondo runs so the red highlight moves to this scheme.
        _configValue = 1
        ' The user's row is the one whose ID_USUARIO is _dataPath and _dataSource joined with no
        ' separator; single quotes in them are doubled so they stay inside the SQL string literal.
        Dim Resultado As Integer = _dbConnection.GrabacionBD("update USUARIO set COLOR_FONDO = '" & _configValue & "' where ID_USUARIO = '" _
                                           & Replace(_dataPath, "'", "''") & Replace(_dataSource, "'", "''") & "'")
        ' Redrawing after the write marks the scheme just saved in red and reloads the swatches
        ' from colores.
        coloresfondo()
    End Sub

    ''' <summary>
    ''' Same steps as SaveColorScheme1, but for scheme 3. Clicking the swatch or its label selects
    ''' it.
    ''' </summary>
    Private Sub SaveColorScheme3(sender As Object, e As EventArgs) Handles txt_color3.Click, Lb_color3.Click
        ' This must be assigned before building the update and before calling coloresfondo, for
        ' the same ordering reasons as in SaveColorScheme1.
        _configValue = 3

        ' The scheme number is joined inside quotes, so COLOR_FONDO receives text such as '3'. The
        ' WHERE clause uses the same doubled-quote key as SaveColorScheme1.
        Dim Resultado As Integer = _dbConnection.GrabacionBD("update USUARIO set COLOR_FONDO = '" & _configValue & "' where ID_USUARIO = '" _
                                           & Replace(_dataPath, "'", "''") & Replace(_dataSource, "'", "''") & "'")
        ' Redrawing after the update shows scheme 3 in red and repaints all eight swatches from
        ' colores.
        coloresfondo()
    End Sub


End Class
