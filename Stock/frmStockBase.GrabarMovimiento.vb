Imports Utilidades
Imports AppShared

Partial Public Class frmStockBase
    Inherits Form

    ''' <summary>
    ''' Builds two tab-separated strings from the form's fields and writes both through _connection.
    ''' The first, cadComentario, describes the movement and is inserted as a log row. The second,
    ''' cadenaActualizar, is a field/value list for the stock update. OperationType decides which
    ''' quantities change and in which direction. AppState.ActiveKey and StatusText decide how the
    ''' text boxes are parsed and which table the update targets.
    ''' </summary>
    Private Sub SaveStockMovement()
        ' The movement is authorised only when inventory is active, unless _migrationText matches
        ' resource 33370. Cases 6, 7 and 8 later force it to True regardless.
        Dim AutorizaMov As Boolean = _inventoryActive
        If _inventoryActive And _migrationText = ResourceStrings.ReadString(33370) Then AutorizaMov = False
        Dim cadComentario As String = ""
        Dim cadenaActualizar As String = ""
        ' Every log entry starts with the selected id, the product name and the operation type,
        ' each followed by a tab.
        cadComentario &= ResourceStrings.ReadString(33387) & SelectedId & vbTab
        cadComentario &= vbTab & "Prod.: " & txtNomProd.Text & vbTab
        cadComentario &= ResourceStrings.ReadString(33417) & OperationType & vbTab
        Select Case OperationType
            Case 0 'Entradas
                If (AppState.ActiveKey.Contains("Administrador") Or AppState.ActiveKey.Contains("Supervisor") Or AppState.ActiveKey.Contains("Tienda") Or AppState.ActiveKey.Contains("Oficinista")) And StatusText <> ResourceStrings.ReadString(3541) Then
                    ' + binds tighter than &, so the sum is computed before concatenation: a
                    ' filtered amount of 10 and units "5" gives "Disp: 15". Val returns 0 for
                    ' empty text, so a blank box leaves the amount unchanged.
                    cadenaActualizar &= vbTab & "Disp: " & GetFilteredAmount(SelectedId, StatusText) + Val(text_Unidades.Text) & vbTab
                Else
                    ' Warehouse-style keys read the boxes with CDbl, which throws on empty or
                    ' non-numeric text and honours the culture's decimal separator. Other keys use
                    ' Val, which stops at the first invalid character and accepts only '.'. Under
                    ' a comma-decimal culture, "3,5" gives 3.5 through CDbl but 3 through Val. The
                    ' same test repeats throughout the method.
                    If AppState.ActiveKey = "Almacén" Or AppState.ActiveKey = ResourceStrings.ReadString(735) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(769)) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(815)) Then
                        ' An entry adds both boxes to Stock, the units to Disp and txt_udCI to
                        ' Roto. With Stock 20, units 5 and udCI 2, Stock becomes 27, Disp rises by
                        ' 5 and Roto rises by 2.
                        cadenaActualizar &= vbTab & "Stock: " & GetAmountForRecord(SelectedId) + CDbl(text_Unidades.Text) + CDbl(txt_udCI.Text) & vbTab
                        cadenaActualizar &= vbTab & "Disp: " & GetAmountForItem(SelectedId) + CDbl(text_Unidades.Text) & vbTab
                        cadenaActualizar &= vbTab & "Roto: " & GetAmountForBatch(SelectedId) + CDbl(txt_udCI.Text) & vbTab

                    Else
                        cadenaActualizar &= vbTab & "Stock: " & GetAmountForRecord(SelectedId) + Val(text_Unidades.Text) + Val(txt_udCI.Text) & vbTab
                        cadenaActualizar &= vbTab & "Disp: " & GetAmountForItem(SelectedId) + Val(text_Unidades.Text) & vbTab
                        cadenaActualizar &= vbTab & "Roto: " & GetAmountForBatch(SelectedId) + Val(txt_udCI.Text) & vbTab
                    End If
                End If

            Case 2
                If (AppState.ActiveKey.Contains("Administrador") Or AppState.ActiveKey.Contains("Supervisor") Or AppState.ActiveKey.Contains("Tienda") Or AppState.ActiveKey.Contains("Oficinista")) And StatusText <> ResourceStrings.ReadString(3541) Then
                    cadenaActualizar &= vbTab & "Disp: " & GetFilteredAmount(SelectedId, StatusText) - Val(text_Unidades.Text) & vbTab
                Else
                    If AppState.ActiveKey = "Almacén" Or AppState.ActiveKey = ResourceStrings.ReadString(735) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(769)) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(815)) Then
                        cadenaActualizar &= ResourceStrings.ReadString(33499) & GetAmountForProduct(SelectedId) + CDbl(text_Unidades.Text) & vbTab
                        cadenaActualizar &= vbTab & "Disp: " & GetAmountForItem(SelectedId) - CDbl(text_Unidades.Text) & vbTab

                    Else
                        cadenaActualizar &= ResourceStrings.ReadString(33499) & GetAmountForProduct(SelectedId) + Val(text_Unidades.Text) & vbTab
                        cadenaActualizar &= vbTab & "Disp: " & GetAmountForItem(SelectedId) - Val(text_Unidades.Text) & vbTab
                    End If
                End If

            ' Case 3 writes the typed quantities as the new values instead of adding them to
            ' stored amounts, so no Get call is made.
            Case 3 'Deuda
                If (AppState.ActiveKey.Contains("Administrador") Or AppState.ActiveKey.Contains("Supervisor") Or AppState.ActiveKey.Contains("Tienda") Or AppState.ActiveKey.Contains("Oficinista")) And StatusText <> ResourceStrings.ReadString(3541) Then
                    cadenaActualizar &= vbTab & "Disp: " & Val(text_Unidades.Text) & vbTab
                Else
                    If AppState.ActiveKey = "Almacén" Or AppState.ActiveKey = ResourceStrings.ReadString(735) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(769)) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(815)) Then
                        cadenaActualizar &= ResourceStrings.ReadString(33514) & CDbl(text_Unidades.Text) & vbTab
                        cadenaActualizar &= vbTab & "Disp: " & CDbl(text_Unidades.Text) & vbTab
                        ' Resource 33531 is appended bare, with no value or tab of its own, before
                        ' the txt_udCI field.
                        cadenaActualizar &= ResourceStrings.ReadString(33531)
                        cadenaActualizar &= ResourceStrings.ReadString(33550) & CDbl(txt_udCI.Text) & vbTab

                    Else
                        cadenaActualizar &= ResourceStrings.ReadString(33514) & Val(text_Unidades.Text) & vbTab
                        cadenaActualizar &= vbTab & "Disp: " & Val(text_Unidades.Text) & vbTab
                        cadenaActualizar &= ResourceStrings.ReadString(33531)
                        cadenaActualizar &= ResourceStrings.ReadString(33550) & Val(txt_udCI.Text) & vbTab
                    End If
                End If
                ' For case 3 the txt_udCI quantity is also recorded in the log text, parsed by the
                ' same CDbl/Val rule.
                If AppState.ActiveKey = "Almacén" Or AppState.ActiveKey = ResourceStrings.ReadString(735) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(769)) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(815)) Then
                    cadComentario &= ResourceStrings.ReadString(33591) & CDbl(txt_udCI.Text) & vbTab
                Else
                    cadComentario &= ResourceStrings.ReadString(33591) & Val(txt_udCI.Text) & vbTab
                End If

            Case 4
                If (AppState.ActiveKey.Contains("Administrador") Or AppState.ActiveKey.Contains("Supervisor") Or AppState.ActiveKey.Contains("Tienda") Or AppState.ActiveKey.Contains("Oficinista")) And StatusText <> ResourceStrings.ReadString(3541) Then
                    cadenaActualizar &= vbTab & "Disp: " & GetFilteredAmount(SelectedId, StatusText) - Val(text_Unidades.Text) & vbTab
                Else
                    If AppState.ActiveKey = "Almacén" Or AppState.ActiveKey = ResourceStrings.ReadString(735) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(769)) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(815)) Then
                        cadenaActualizar &= ResourceStrings.ReadString(33499) & GetAmountForProduct(SelectedId) + CDbl(text_Unidades.Text) & vbTab
                        cadenaActualizar &= vbTab & "Disp: " & GetAmountForItem(SelectedId) - CDbl(text_Unidades.Text) & vbTab

                    Else
                        cadenaActualizar &= ResourceStrings.ReadString(33499) & GetAmountForProduct(SelectedId) + Val(text_Unidades.Text) & vbTab
                        cadenaActualizar &= vbTab & "Disp: " & GetAmountForItem(SelectedId) - Val(text_Unidades.Text) & vbTab
                    End If
                End If

            Case 6 'Brasero entrada
                cadComentario &= ResourceStrings.ReadString(33620) & EmployeeId & vbTab
                If AppState.ActiveKey = "Almacén" Or AppState.ActiveKey = ResourceStrings.ReadString(735) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(769)) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(815)) Then
                    cadenaActualizar &= ResourceStrings.ReadString(33499) & GetAmountForProduct(SelectedId) + CDbl(txt_udCI.Text) & vbTab
                    cadenaActualizar &= vbTab & "Disp: " & GetAmountForItem(SelectedId) - CDbl(txt_udCI.Text) & vbTab
                    cadenaActualizar &= ResourceStrings.ReadString(33639) & GetAmountForBatch(SelectedId) + CDbl(txt_udCI.Text) & vbTab

                Else
                    cadenaActualizar &= ResourceStrings.ReadString(33499) & GetAmountForProduct(SelectedId) + Val(txt_udCI.Text) & vbTab
                    cadenaActualizar &= vbTab & "Disp: " & GetAmountForItem(SelectedId) - Val(txt_udCI.Text) & vbTab
                    cadenaActualizar &= ResourceStrings.ReadString(33639) & GetAmountForBatch(SelectedId) + Val(txt_udCI.Text) & vbTab
                End If
                AutorizaMov = True

            ' Case 8 only lowers the batch amount, by txt_udCI, leaving product and Disp
            ' untouched.
            Case 8
                cadComentario &= ResourceStrings.ReadString(33620) & EmployeeId & vbTab
                If AppState.ActiveKey = "Almacén" Or AppState.ActiveKey = ResourceStrings.ReadString(735) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(769)) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(815)) Then
                    cadenaActualizar &= ResourceStrings.ReadString(33639) & GetAmountForBatch(SelectedId) - CDbl(txt_udCI.Text) & vbTab
                Else
                    cadenaActualizar &= ResourceStrings.ReadString(33639) & GetAmountForBatch(SelectedId) - Val(txt_udCI.Text) & vbTab
                End If
                AutorizaMov = True

            Case 7 'Brasero salida
                cadComentario &= ResourceStrings.ReadString(33620) & EmployeeId & vbTab
                If AppState.ActiveKey = "Almacén" Or AppState.ActiveKey = ResourceStrings.ReadString(735) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(769)) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(815)) Then
                    cadenaActualizar &= ResourceStrings.ReadString(33499) & GetAmountForProduct(SelectedId) - CDbl(txt_udCI.Text) & vbTab
                    cadenaActualizar &= vbTab & "Disp: " & GetAmountForItem(SelectedId) + CDbl(txt_udCI.Text) & vbTab
                    cadenaActualizar &= ResourceStrings.ReadString(33639) & GetAmountForBatch(SelectedId) - CDbl(txt_udCI.Text) & vbTab

                Else
                    cadenaActualizar &= ResourceStrings.ReadString(33499) & GetAmountForProduct(SelectedId) - Val(txt_udCI.Text) & vbTab
                    cadenaActualizar &= vbTab & "Disp: " & GetAmountForItem(SelectedId) + Val(txt_udCI.Text) & vbTab
                    cadenaActualizar &= ResourceStrings.ReadString(33639) & GetAmountForBatch(SelectedId) - Val(txt_udCI.Text) & vbTab
                End If
                AutorizaMov = True
        End Select

        ' The logged quantity depends on the type. Types 6-8 log txt_udCI alone, type 0 logs the
        ' sum of both boxes (5 and 2 log 7), and every other type logs the units alone, including
        ' types without a Case.
        If OperationType = 6 Or OperationType = 7 Or OperationType = 8 Then
            If AppState.ActiveKey = "Almacén" Or AppState.ActiveKey = ResourceStrings.ReadString(735) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(769)) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(815)) Then
                cadComentario &= ResourceStrings.ReadString(33680) & CDbl(txt_udCI.Text) & vbTab
            Else
                cadComentario &= ResourceStrings.ReadString(33680) & Val(txt_udCI.Text) & vbTab
            End If
        ElseIf OperationType = 0 Then
            If AppState.ActiveKey = "Almacén" Or AppState.ActiveKey = ResourceStrings.ReadString(735) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(769)) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(815)) Then
                cadComentario &= ResourceStrings.ReadString(33680) & CDbl(text_Unidades.Text) + CDbl(txt_udCI.Text) & vbTab
            Else
                cadComentario &= ResourceStrings.ReadString(33680) & Val(text_Unidades.Text) + Val(txt_udCI.Text) & vbTab
            End If
        Else
            If AppState.ActiveKey = "Almacén" Or AppState.ActiveKey = ResourceStrings.ReadString(735) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(769)) Or AppState.ActiveKey.Contains(ResourceStrings.ReadString(815)) Then
                cadComentario &= ResourceStrings.ReadString(33680) & CDbl(text_Unidades.Text) & vbTab
            Else
                cadComentario &= ResourceStrings.ReadString(33680) & Val(text_Unidades.Text) & vbTab
            End If
        End If

        ' The cost text is copied verbatim, not parsed, so it appears exactly as typed.
        cadComentario &= ResourceStrings.ReadString(33699) & txtCoste.Text & vbTab
        ' Empty observations are replaced by resource 9114. IIf evaluates both arguments, which is
        ' harmless here because both are plain reads.
        cadComentario = cadComentario & ResourceStrings.ReadString(33712) & IIf(txtObs.Text = "", ResourceStrings.ReadString(9114), txtObs.Text) & vbTab
        ' Only the date is logged, in the current culture's short format; the time of day is
        ' dropped.
        cadComentario &= ResourceStrings.ReadString(33739) & Date.Now.ToShortDateString & vbTab
        ' Keys containing resource 815 get an extra marker for types 3, 4 and 5. Type 5 has no
        ' Case branch, so this marker is its only type-specific text.
        If AppState.ActiveKey.Contains(ResourceStrings.ReadString(815)) Then
            If OperationType = 3 Or OperationType = 4 Or OperationType = 5 Then
                cadComentario &= ResourceStrings.ReadString(33752)
            End If
        End If
        If (AppState.ActiveKey.Contains("Administrador") Or AppState.ActiveKey.Contains("Supervisor") Or AppState.ActiveKey.Contains("Tienda") Or AppState.ActiveKey.Contains("Oficinista")) And StatusText <> ResourceStrings.ReadString(3541) Then
            cadComentario &= ResourceStrings.ReadString(33773) & StatusText & vbTab
        End If

        ' The log text must be complete before this call. The insert runs before the update, and
        ' the cost and price fields appended next go only into the update.
        _connection.Insert_BD_Local(ResourceStrings.ReadString(33810), cadComentario, _migrationText, AutorizaMov, "")
        cadenaActualizar &= ResourceStrings.ReadString(33839) & txtCoste.Text & vbTab
        cadenaActualizar &= ResourceStrings.ReadString(33852) & txtPrecio.Text & vbTab
        If (AppState.ActiveKey.Contains("Administrador") Or AppState.ActiveKey.Contains("Supervisor") Or AppState.ActiveKey.Contains("Tienda") Or AppState.ActiveKey.Contains("Oficinista")) And StatusText <> ResourceStrings.ReadString(3541) Then
            _connection.Update_BD_Local(ResourceStrings.ReadString(33867), cadenaActualizar, _migrationText, AutorizaMov, ResourceStrings.ReadString(33898) & SelectedId & ResourceStrings.ReadString(33927) & StatusText & ResourceStrings.ReadString(30022), False, "", "", "", 0)
        Else
            ' Every other key updates the main stock table, matching on SelectedId alone.
            _connection.Update_BD_Local(ResourceStrings.ReadString(32216), cadenaActualizar, _migrationText, AutorizaMov, ResourceStrings.ReadString(33962) & SelectedId, False, "", "", "", 0)
        End If

    End Sub

End Class
