' Spells out a numeric string as Spanish words, as one method of the partial Imprimir class. The
' input is first split at its first "." into integer digits and decimal digits. The integer digits
' are then walked from left to right, and hundreds, tens and units words are appended for each
' group, along with scale words. The decimal part is appended after a separator, either as digits
' or, when longer than four digits, spelled out by calling the method again. Range bounds, digit
' offsets and some word fragments come from IntConstants and StringTable, so part of the output
' depends on values held there.
Imports App.Support

Partial Public Class Imprimir


    ''' <summary>
    ''' Returns the words for numero, followed by a space and moneda when moneda is not empty, or an
    ''' empty string when Val(numero) falls outside the IntConstants range checked below.
    ''' </summary>
    Function EnLetras(ByVal numero As String, ByVal moneda As String) As String
        ' Varibles de control
        Dim Posicion, Var_Len As Integer
        Dim Var_Pos_Dic As Integer
        ' Variables de cadena
        Dim Cadena, Dividendo, Num_Letra, Num_Decimal As String
        ' Inicializar Cadena
        Cadena = ""
        ' While Dividendo is "S", characters go to the integer part, and once the first "." is
        ' seen they go to the decimals, so "12.5" gives "12" and "5"; any later "." is skipped.
        Dividendo = "S"
        '  Validar si el numero tiene decimales
        Var_Len = Len(numero)
        Posicion = 1
        While Posicion <= Var_Len
            If Mid(numero, Posicion, 1) = "." Then
                Dividendo = "N"
            Else
                If Dividendo = "S" Then
                    ' Num_Letra and Num_Decimal start as Nothing, which VB string concatenation
                    ' and Len treat as empty, so an input with no "." leaves Num_Decimal empty.
                    Num_Letra = Num_Letra & Mid(numero, Posicion, 1)
                Else
                    Num_Decimal = Num_Decimal & Mid(numero, Posicion, 1)
                End If
            End If
            Posicion = Posicion + 1
        End While
        ' Asignar valores diferentes a blancos
        If Len(Num_Decimal) = 1 Then Num_Decimal = Num_Decimal & "0"
        ' Validar si el numero de decimales es mayor a 4
        If Len(Num_Decimal) > 4 Then
            ' The recursive call sees no ".", so all these digits become its integer part, and no
            ' currency is added; if that value fails the range check, the call returns "" and the
            ' decimals are dropped.
            Num_Decimal = EnLetras(Num_Decimal, "")
        End If
        ' Dividendo is reused from here on as a flag saying whether the units digit of the current
        ' group should still be spoken, because teens and exact tens already include it.
        Dividendo = "S"
        ' Val reads the leading numeric part of the whole string, decimals included; the bounds
        ' come from IntConstants.
        If Val(numero) >= IntConstants.GetDouble(47853) And Val(numero) <= IntConstants.GetDouble(47865) Then
            ' Unidades, Decenas, Centenas
            Posicion = Len(Num_Letra)
            ' Posicion counts digits remaining, from Len(Num_Letra) down to 1, since 2 - 1 is 1.
            While Posicion >= 2 - 1
                ' Turns the countdown into an index from the left, so for "345" Posicion 3, 2 and
                ' 1 read characters 1, 2 and 3.
                Var_Pos_Dic = Len(Num_Letra) - (Posicion - 1)
                ' Posicion - 1 is the power of ten of the current digit, so 2, 5 and 8 are
                ' hundreds, 1, 4 and 7 are tens, and 0, 3 and 6 are units; digits above the ninth
                ' match no case and add no words.
                Select Case Posicion - 1
                    ' Centenas
                    Case 2, 5, 8
                        Select Case Mid(Num_Letra, Var_Pos_Dic, 1)
                            Case "1"
                                ' A hundreds digit always has two digits after it, so both Mid
                                ' calls read real characters, and "100" yields CIEN while "115"
                                ' yields CIENTO.
                                If Mid(Num_Letra, Var_Pos_Dic + 1, 1) = "0" And Mid(Num_Letra, Var_Pos_Dic + 2, 1) = "0" Then
                                    Cadena = Cadena & "CIEN "
                                Else
                                    Cadena = Cadena & "CIENTO "
                                End If
                            Case "2" : Cadena = Cadena & "DOSCIENTOS "
                            Case "3" : Cadena = Cadena & "TRESCIENTOS "
                            Case "4" : Cadena = Cadena & "CUATROCIENTOS "
                            Case "5" : Cadena = Cadena & "QUINIENTOS "
                            Case "6" : Cadena = Cadena & "SEISCIENTOS "
                            Case "7" : Cadena = Cadena & "SETECIENTOS "
                            Case "8" : Cadena = Cadena & "OCHOCIENTOS "
                            Case "9" : Cadena = Cadena & "NOVECIENTOS "
                        End Select
                    ' Decenas
                    Case 1, 4, 7
                        ' A zero tens digit matches no case, adds nothing and leaves Dividendo as
                        ' it was.
                        Select Case Mid(Num_Letra, Var_Pos_Dic, 1)
                            Case "1"
                                If Mid(Num_Letra, Var_Pos_Dic + 1, 1) = "0" Then
                                    ' For 10 to 15, a whole word covers both digits, so the units
                                    ' digit is suppressed; "115" thus continues with QUINCE and
                                    ' its final "5" is skipped.
                                    Dividendo = "N"
                                    Cadena = Cadena & "DIEZ "
                                End If
                                If Mid(Num_Letra, Var_Pos_Dic + 1, 1) = "1" Then
                                    Dividendo = "N"
                                    Cadena = Cadena & "ONCE "
                                End If
                                If Mid(Num_Letra, Var_Pos_Dic + 1, 1) = "2" Then
                                    Dividendo = "N"
                                    Cadena = Cadena & "DOCE "
                                End If
                                If Mid(Num_Letra, Var_Pos_Dic + 1, 1) = "3" Then
                                    Dividendo = "N"
                                    Cadena = Cadena & "TRECE "
                                End If
                                If Mid(Num_Letra, Var_Pos_Dic + 1, 1) = "4" Then
                                    Dividendo = "N"
                                    Cadena = Cadena & "CATORCE "
                                End If
                                If Mid(Num_Letra, Var_Pos_Dic + 1, 1) = "5" Then
                                    Dividendo = "N"
                                    Cadena = Cadena & "QUINCE "
                                End If
                                ' A single-character string compare, so "6" through "9" take this
                                ' branch and leave the units digit to be spoken afterwards.
                                If Mid(Num_Letra, Var_Pos_Dic + 1, 1) > "5" Then
                                    Dividendo = "S"
                                    Cadena = Cadena & StringTable.GetString(92882)
                                End If
                            Case "2"
                                If Mid(Num_Letra, Var_Pos_Dic + 1, 1) = "0" Then
                                    Cadena = Cadena & "VEINTE "
                                    Dividendo = "N"
                                Else
                                    ' For tens 2 to 9 with a nonzero unit, a StringTable fragment
                                    ' is appended instead of the whole tens word, and Dividendo
                                    ' "S" lets the unit follow.
                                    Cadena = Cadena & StringTable.GetString(92908)
                                    Dividendo = "S"
                                End If
                            Case "3"
                                If Mid(Num_Letra, Var_Pos_Dic + 1, 1) = "0" Then
                                    Cadena = Cadena & "TREINTA "
                                    Dividendo = "N"
                                Else
                                    Cadena = Cadena & StringTable.GetString(92938)
                                    Dividendo = "S"
                                End If
                            Case "4"
                                If Mid(Num_Letra, Var_Pos_Dic + 1, 1) = "0" Then
                                    Cadena = Cadena & "CUARENTA "
                                    Dividendo = "N"
                                Else
                                    Cadena = Cadena & StringTable.GetString(92978)
                                    Dividendo = "S"
                                End If
                            Case "5"
                                If Mid(Num_Letra, Var_Pos_Dic + 1, 1) = "0" Then
                                    Cadena = Cadena & "CINCUENTA "
                                    Dividendo = "N"
                                Else
                                    Cadena = Cadena & StringTable.GetString(93022)
                                    Dividendo = "S"
                                End If
                            Case "6"
                                If Mid(Num_Letra, Var_Pos_Dic + 1, 1) = "0" Then
                                    Cadena = Cadena & "SESENTA "
                                    Dividendo = "N"
                                Else
                                    Cadena = Cadena & StringTable.GetString(93064)
                                    Dividendo = "S"
                                End If
                            Case "7"
                                If Mid(Num_Letra, Var_Pos_Dic + 1, 1) = "0" Then
                                    Cadena = Cadena & "SETENTA "
                                    Dividendo = "N"
                                Else
                                    Cadena = Cadena & StringTable.GetString(93102)
                                    Dividendo = "S"
                                End If
                            Case "8"
                                If Mid(Num_Letra, Var_Pos_Dic + 1, 1) = "0" Then
                                    Cadena = Cadena & "OCHENTA "
                                    Dividendo = "N"
                                Else
                                    Cadena = Cadena & StringTable.GetString(93140)
                                    Dividendo = "S"
                                End If
                            Case "9"
                                If Mid(Num_Letra, Var_Pos_Dic + 1, 1) = "0" Then
                                    Cadena = Cadena & "NOVENTA "
                                    Dividendo = "N"
                                Else
                                    Cadena = Cadena & StringTable.GetString(93178)
                                    Dividendo = "S"
                                End If
                        End Select
                    ' Unidades
                    Case 0, 3, 6
                        Select Case Mid(Num_Letra, Var_Pos_Dic, 1)
                            Case "1"
                                ' A "1" is spoken only when no teen or exact ten has already
                                ' covered it.
                                If Dividendo = "S" Then
                                    ' At the Posicion given by this constant, a StringTable
                                    ' fragment replaces "UN ".
                                    If Posicion = IntConstants.GetInt32(48429) Then
                                        Cadena = Cadena & StringTable.GetString(93199)
                                    Else
                                        ' Elsewhere, "UN " is appended only when Cadena is longer
                                        ' than the constant, and otherwise Cadena is emptied.
                                        If Len(Cadena) > IntConstants.GetInt32(48433) Then
                                            Cadena = Cadena & "UN "
                                        Else
                                            Cadena = ""
                                        End If
                                    End If
                                End If
                            Case "2"
                                If Dividendo = "S" Then Cadena = Cadena & "DOS "
                            Case "3"
                                If Dividendo = "S" Then Cadena = Cadena & "TRES "
                            Case "4"
                                If Dividendo = "S" Then Cadena = Cadena & "CUATRO "
                            Case "5"
                                If Dividendo = "S" Then Cadena = Cadena & "CINCO "
                            Case "6"
                                If Dividendo = "S" Then Cadena = Cadena & "SEIS "
                            Case "7"
                                If Dividendo = "S" Then Cadena = Cadena & "SIETE "
                            Case "8"
                                If Dividendo = "S" Then Cadena = Cadena & "OCHO "
                            Case "9"
                                If Dividendo = "S" Then Cadena = Cadena & "NUEVE "
                        End Select
                End Select
                ' After each digit, the scale word "MIL " may be added at one specific Posicion,
                ' depending on digit slices taken at constant offsets.
                If Posicion = IntConstants.GetInt32(48501) Then
                    ' Because And binds tighter than Or, this is true when any of the first three
                    ' slices is not "0", or when the last three slices are all "0" and Num_Letra
                    ' is no longer than the constant.
                    If Mid(Num_Letra, IntConstants.GetInt32(48505), IntConstants.GetInt32(48509)) <> "0" Or Mid(Num_Letra, IntConstants.GetInt32(48521), IntConstants.GetInt32(48525)) <> "0" Or Mid(Num_Letra, IntConstants.GetInt32(48537), IntConstants.GetInt32(48541)) <> "0" Or Mid(Num_Letra, IntConstants.GetInt32(48553), IntConstants.GetInt32(48557)) = "0" And Mid(Num_Letra, IntConstants.GetInt32(48569), IntConstants.GetInt32(48573)) = "0" And Mid(Num_Letra, IntConstants.GetInt32(48585), IntConstants.GetInt32(48589)) = "0" And Len(Num_Letra) <= IntConstants.GetInt32(48601) Then
                        Cadena = Cadena & "MIL "
                    End If
                End If
                ' At another constant Posicion, the singular StringTable form is used when the
                ' length and digit checks pass, and "MILLONES " is used otherwise.
                If Posicion = IntConstants.GetInt32(48609) Then
                    If Len(Num_Letra) = IntConstants.GetInt32(48613) And Mid(Num_Letra, IntConstants.GetInt32(48617), IntConstants.GetInt32(48621)) = "1" Then
                        ' If Cadena has exactly the constant length at this point, it is replaced
                        ' by "UN " before the singular form is added.
                        If Len(Cadena) = IntConstants.GetInt32(48633) Then Cadena = "UN "
                        Cadena = Cadena & StringTable.GetString(93320)
                    Else
                        Cadena = Cadena & "MILLONES "
                    End If
                End If
                Posicion = Posicion - 1
            End While
            ' An empty Num_Decimal, including Nothing, counts as no decimals.
            If Num_Decimal <> "" Then
                ' When a slice of Num_Letra at constant offsets equals StringTable entry 256, a
                ' StringTable prefix is put in front; the decimals follow a separator, also from
                ' StringTable.
                If Mid(Num_Letra, IntConstants.GetInt32(48653), IntConstants.GetInt32(48657)) = StringTable.GetString(256) Then
                    Cadena = StringTable.GetString(93354) & Cadena & StringTable.GetString(93367) & Num_Decimal
                Else
                    Cadena = Cadena & StringTable.GetString(93367) & Num_Decimal
                End If
            Else
                ' The same prefix rule applies when there are no decimals.
                If Mid(Num_Letra, IntConstants.GetInt32(48669), IntConstants.GetInt32(48673)) = StringTable.GetString(256) Then
                    Cadena = StringTable.GetString(93354) & Cadena
                End If
            End If
            ' Asignar la moneda
            If Len(moneda) > 0 Then
                Cadena = Cadena & " " & moneda
            End If
            Return Cadena
        Else
            ' Out-of-range input returns "" whatever the currency, which is also what the
            ' recursive decimal call returns in that case.
            Return ""
        End If
        ' Funcion para convertir a numero a su expresion en letras
    End Function

End Class
