' Handles the accept button of a stock form. It checks the fields needed for the current operation
' and compares the quantity with the stock shown, then asks for confirmation in a frmAviso dialog
' and saves the movement. OnActionButtonClick runs ValidateInputs and then ValidateQuantity, and
' opens the dialog only when both return true. OperationType is the shared state that picks which
' text boxes are read and checked. EmployeeId and SelectedId are set during the flow and reset by
' ClearForm.
Imports AppShared

Partial Public Class frmStockBase
    Inherits System.Windows.Forms.Form

#Region "Variables privadas"

#End Region

#Region "Metodos privados"
    Private Sub OnActionButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        ' These start from resource values and keep them unless a branch below overwrites them; nK
        ' is replaced only for the operation types tested further down.
        Dim nUnidades As Double = PackedResource.ReadDouble(12440)
        Dim nK As Double = PackedResource.ReadDouble(12448)

        If ValidateInputs() = True Then

            ' The quantity comes from txt_udCI or text_Unidades depending on OperationType;
            ' ValidateInputs checks only text length, so CDbl raises an exception on non-numeric
            ' text.
            If OperationType = PackedResource.ReadInt32(12456) Or OperationType = PackedResource.ReadInt32(12460) Or OperationType = PackedResource.ReadInt32(12464) Then
                nUnidades = CDbl(txt_udCI.Text)
            Else
                nUnidades = CDbl(text_Unidades.Text)
            End If

            If OperationType = PackedResource.ReadInt32(12468) Or OperationType = PackedResource.ReadInt32(12472) Then
                nK = CDbl(txt_udCI.Text)
            End If

            'Comprobar que no se venda mas de las unidades existentes
            If ValidateQuantity(nUnidades) = True Then

                ' The dialog's screen position adds the offsets of the form, header, child frame
                ' and Panel4, so it lines up with Panel4, whose size is also passed.
                Dim loc_empleado As New Point(Me.Left + Panel4.Left + PackedResource.ReadInt32(12476), Me.Top + fr_cabecera.Top + frHijo.Top + Panel4.Top + PackedResource.ReadInt32(12480))
                Dim frm As New frmAviso(OperationType, ResourceStrings.ReadString(32809) + lblTitulo.Text + ResourceStrings.ReadString(32862), txtNomProd.Text, nUnidades, nK, loc_empleado, Panel4.Size)
                Me.Refresh()

                ' SaveStockMovement runs only when the dialog result equals this resource value;
                ' any other result skips saving.
                If frm.ShowDialog() = PackedResource.ReadInt32(12484) Then
                    ' For these operation types the employee code chosen in the dialog is stored
                    ' before saving.
                    If OperationType = PackedResource.ReadInt32(12488) Or OperationType = PackedResource.ReadInt32(12492) Or OperationType = PackedResource.ReadInt32(12496) Then
                        EmployeeId = frm.codempleado
                    End If

                    SaveStockMovement()

                End If
                Me.Refresh()

                ' The panel reset and form clearing run whether or not the movement was saved.
                ResetPanelVisibility(sender, e)

                ClearForm()
            End If
        End If

    End Sub

    Private Function ValidateQuantity(ByVal unidades As Double) As Boolean
        ' The result starts from this resource value and changes only when the quantity exceeds
        ' the stock; operation types outside both branches return it unchanged.
        Dim bResult As [Boolean] = CBool(PackedResource.ReadInt32(12500))

        If OperationType = PackedResource.ReadInt32(12504) Or OperationType = PackedResource.ReadInt32(12508) Then
            ' The text is converted to Double for the comparison; text that cannot be converted
            ' raises an exception.
            If unidades > txtStockCInt.Text Then
                bResult = CBool(PackedResource.ReadInt32(12512))
                MsgBox(ResourceStrings.ReadString(32889), CType(PackedResource.ReadInt32(12516), MsgBoxStyle), ResourceStrings.ReadString(33029))
            End If
        Else
            If OperationType = PackedResource.ReadInt32(12520) Or OperationType = PackedResource.ReadInt32(12524) Or OperationType = PackedResource.ReadInt32(12528) Then
                If unidades > txtStocActual.Text Then
                    bResult = CBool(PackedResource.ReadInt32(12532))
                    MsgBox(ResourceStrings.ReadString(33064), CType(PackedResource.ReadInt32(12536), MsgBoxStyle), ResourceStrings.ReadString(33029))
                End If
            End If
        End If

        Return bResult

    End Function

    Private Function ValidateInputs() As Boolean
        ' Each branch compares only field length with a resource minimum; on failure it shows a
        ' message and puts the focus on the empty field.
        Dim bResult As [Boolean] = CBool(PackedResource.ReadInt32(12540))

        If OperationType = PackedResource.ReadInt32(12544) Or OperationType = PackedResource.ReadInt32(12548) Or OperationType = PackedResource.ReadInt32(12552) Then
            If txt_udCI.Text.Length > PackedResource.ReadInt32(12556) Then
                bResult = CBool(PackedResource.ReadInt32(12560))
            Else
                Dim result = MsgBox(ResourceStrings.ReadString(33165), CType(PackedResource.ReadInt32(12564), MsgBoxStyle), ResourceStrings.ReadString(33234))
                txt_udCI.Focus()
            End If
        Else
            ' These types need both fields filled; text_Unidades is checked first, so its message
            ' appears before any message about txt_udCI.
            If OperationType = PackedResource.ReadInt32(12568) Or OperationType = PackedResource.ReadInt32(12572) Then
                If text_Unidades.Text.Length > PackedResource.ReadInt32(12576) Then
                    If txt_udCI.Text.Length > PackedResource.ReadInt32(12580) Then
                        bResult = CBool(PackedResource.ReadInt32(12584))
                    Else
                        Dim result = MsgBox(ResourceStrings.ReadString(33263), CType(PackedResource.ReadInt32(12588), MsgBoxStyle), ResourceStrings.ReadString(33234))
                        txt_udCI.Focus()
                    End If
                Else
                    MsgBox(ResourceStrings.ReadString(33165), CType(PackedResource.ReadInt32(12592), MsgBoxStyle), ResourceStrings.ReadString(33234))
                    text_Unidades.Focus()
                End If
            Else
                If text_Unidades.Text.Length > PackedResource.ReadInt32(12596) Then
                    bResult = CBool(PackedResource.ReadInt32(12600))
                Else
                    Dim result = MsgBox(ResourceStrings.ReadString(33165), CType(PackedResource.ReadInt32(12604), MsgBoxStyle), ResourceStrings.ReadString(33234))
                    text_Unidades.Focus()
                End If
            End If
        End If

        Return bResult

    End Function

    Private Sub ClearForm()
        txtnombre.Text = ""
        txtCodigo.Text = ""

        ' Selection, status and employee are reset and the grid is reloaded, so the next entry
        ' starts from a fresh list.
        SelectedId = PackedResource.ReadInt32(12608)
        StatusText = ResourceStrings.ReadString(3541)
        EmployeeId = PackedResource.ReadInt32(12612)

        LoadStockGrid(ResourceStrings.ReadString(27514), PackedResource.ReadInt32(12616))

    End Sub

#End Region

End Class
