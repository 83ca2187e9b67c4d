' Builds one ticket row from a left label, a right value, an optional middle part and a trailing
' part, padding each part by repeating StringTable text 4124 until it reaches a configured length.
' The space left for the right value, MaximoCentro, is Ancho minus the padded lengths and a
' constant. Two flags choose the layout: ColumnaIzquierda wraps the right value over several rows,
' and otherwise it is truncated or padded on one row. The result comes back as a string and no
' state is kept between calls.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Drawing.Imaging
Imports ThoughtWorks.QRCode.Codec
Imports System.IO.Ports
Imports System.Threading.Thread
Imports App.Support

Partial Public Class Imprimir

    ' LIBRERIA ----------------------------------------------------------------------

    'funcion que imprime 2 columnas en un voucher
    Private Function JustifyText(ColumnaIzquierda As Boolean, Ancho As Integer, Izquierda As String, Derecha As String, Centro_Medio As String, Raya_Inferior As String, ExtraEspacio As Boolean) As String

        ' Only the wrapping branch builds sResult up piece by piece; the other branches overwrite
        ' it.
        Dim sResult As String = ""
        'acomodar strings al ancho dado
        While Len(Raya_Inferior) < IntConstants.GetValue(45705)
            ' Pads on the left by prepending. An input already at the target length or longer is
            ' left as is.
            Raya_Inferior = StringTable.GetText(4124) & Raya_Inferior
        End While
        ' Pads Izquierda on the right so that the right column starts at a fixed offset.
        While (Len(Izquierda) < IntConstants.GetValue(45709))
            Izquierda &= StringTable.GetText(4124)
        End While
        ' Depending on ExtraEspacio, Centro_Medio is either dropped or left-padded and given one
        ' extra trailing piece.
        If If(ExtraEspacio, 1, 0) = IntConstants.GetValue(45713) Then
            Centro_Medio = ""
        Else
            While Len(Centro_Medio) < IntConstants.GetValue(45717)
                Centro_Medio = StringTable.GetText(4124) & Centro_Medio
            End While
            Centro_Medio &= StringTable.GetText(4124)
        End If

        'obtener longitud del centro
        Dim MaximoCentro As Integer = Ancho - (Len(Raya_Inferior) + Len(Izquierda) + Len(Centro_Medio) + IntConstants.GetValue(45721))
        'si la derecha es menor al max
        If If(Len(Derecha) < MaximoCentro, 1, 0) = IntConstants.GetValue(45725) Then
            'colocarla
            If ColumnaIzquierda Then            'Saber si es en la columna izquierda
                ' This width counts only Izquierda, not the middle and trailing parts. For
                ' example, with Ancho 40 and Izquierda padded to 15, WrapText gets 25.
                Dim rightSpaces As Integer = Ancho - Len(Izquierda)  'Se resta al ancho la longitud de la izquierda
                Dim textoAjustado As String = WrapText(rightSpaces, Derecha)
                Dim separadores() As Char = CharArrayFactory.Create(IntConstants.GetValue(45729))
                separadores(IntConstants.GetValue(45733)) = ChrW(IntConstants.GetValue(45737))
                ' WrapText's output is cut on a single separator char that comes from a constant.
                Dim lines() As String = textoAjustado.Split(separadores)    'Construccion del voucher para la impresion
                For i As Integer = IntConstants.GetValue(45745) To lines.Length - IntConstants.GetValue(45741) Step IntConstants.GetValue(45833)
                    ' Text 41414 is removed from each wrapped line before its length is compared.
                    Dim LineaActual As String = lines(i).Replace(StringTable.GetText(41414), "")
                    ' The first line follows Izquierda. If it is also the last line, the trailing
                    ' parts go on an extra row padded to MaximoCentro.
                    If (i = IntConstants.GetValue(45749)) Then
                        sResult = sResult & Izquierda & LineaActual & StringTable.GetText(41409)
                        If i = lines.Length - IntConstants.GetValue(45753) Then
                            LineaActual = ""
                            While (LineaActual.Length < MaximoCentro)
                                LineaActual &= StringTable.GetText(4124)
                            End While
                            sResult = sResult & StringTable.GetText(70286) & LineaActual & Centro_Medio & Raya_Inferior
                        End If
                    Else
                        ' A later line longer than MaximoCentro takes its own row unpadded. A
                        ' shorter line is padded and followed by Centro_Medio and Raya_Inferior on
                        ' that same row.
                        If LineaActual.Length > MaximoCentro Then
                            sResult = sResult & StringTable.GetText(70286) & LineaActual & StringTable.GetText(41409)
                            If i = lines.Length - IntConstants.GetValue(45781) Then
                                LineaActual = ""
                                While (LineaActual.Length < MaximoCentro)
                                    LineaActual &= StringTable.GetText(4124)
                                End While
                                sResult = sResult & StringTable.GetText(70286) & LineaActual & Centro_Medio & Raya_Inferior
                            End If
                        Else
                            While (LineaActual.Length < MaximoCentro)
                                LineaActual &= StringTable.GetText(4124)
                            End While
                            sResult = sResult & StringTable.GetText(70286) & LineaActual & Centro_Medio & Raya_Inferior
                        End If
                    End If
                Next
            Else
                ' Mid starts at a constant position and keeps MaximoCentro minus a constant
                ' characters, so the tail is cut off.
                Derecha = Mid(Derecha, IntConstants.GetValue(45837), MaximoCentro - IntConstants.GetValue(45841)) & StringTable.GetText(4124)
                sResult = Izquierda & Derecha & Centro_Medio & StringTable.GetText(4124) & Raya_Inferior
            End If
        Else
            ' The right value is padded only up to MaximoCentro. It is never truncated here.
            While (Len(Derecha) < MaximoCentro)
                Derecha &= StringTable.GetText(4124)
            End While
            sResult = Izquierda & Derecha & Centro_Medio & StringTable.GetText(4124) & Raya_Inferior
        End If
        Return sResult
    End Function


End Class
