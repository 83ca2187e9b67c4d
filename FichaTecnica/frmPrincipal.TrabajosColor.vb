Imports Buscar
Imports Utilidades

Partial Public Class frmPrincipal
    Inherits Form

    Dim cn As ConexionBD
    Dim sincronizado As Boolean
    Dim Usuario As String
    Dim nId_Fila_Color As Long
    Dim nIdVersa As Long
    Dim oConnection As OleDb.OleDbConnection
    Dim foco As Utilidades.Colorear
    Dim nID_Color As Long
    Dim IdUsuario As Long


    Private Sub cmdAceptarColor_Click(sender As Object, e As EventArgs) Handles cmdAceptarColor.Click
        If HayDatosColor() Then
            'grabamos en bd
            gridColor.Rows.Add()
            With gridColor.Rows.Item(gridColor.Rows.Count - 1)
                .Cells("FECHA_Col").Value = Date.Now
                .Cells("PRODUCTO_Col").Value = txtProducto.Text
                .Cells("CANTIDAD_Col").Value = txtCantidad.Text
                .Cells("RAIZ_Col").Value = txtRaiz.Text
                .Cells("MEDIO_Col").Value = txtMedio.Text
                .Cells("PUNTAS_Col").Value = txtPuntas.Text
                .Cells("TIEMPO_CALOR_Col").Value = txtTiempoCalorColor.Text
                .Cells("TIPO_CALOR_Col").Value = txtTipoCalorColor.Text
                .Cells("OBSERVACIONES_Col").Value = txtObservacionesColor.Text

            End With
            GrabarColor()
            CargarTrabajosColor()
            LimpiarCampos()
        End If
    End Sub

    Sub GrabarColor()
        Dim codigo As Long
        codigo = obtenerCodigo("Col")

        Dim observacionGrid As String
        observacionGrid = txtObservacionesColor.Text
        observacionGrid = Replace(observacionGrid, "", "")

        Dim Cadsql As String = ""
        Cadsql = Cadsql & "VALUES (" & codigo & ""
        Cadsql = Cadsql & "," & nID_Color & ""
        Cadsql = Cadsql & ",'" & Replace(txtProducto.Text, "'", "''") & "'"
        Cadsql = Cadsql & ",'" & Replace(txtCantidad.Text, "'", "''") & "'"
        Cadsql = Cadsql & ",'" & Replace(txtRaiz.Text, "'", "''") & "'"
        Cadsql = Cadsql & ",'" & Replace(txtMedio.Text, "'", "''") & "'"
        Cadsql = Cadsql & ",'" & Replace(txtPuntas.Text, "'", "''") & "'"
        Cadsql = Cadsql & ",'" & Replace(txtTiempoCalorColor.Text, "'", "''") & "'"
        Cadsql = Cadsql & ",'" & Replace(txtTipoCalorColor.Text, "'", "''") & "'"
        Cadsql = Cadsql & ",'" & Replace(observacionGrid, "'", "''") & "'"

        Cadsql = Cadsql & "," & IdUsuario & ""
        Cadsql = Cadsql & ",'" & Date.Now.ToShortDateString & "')"

        cn.Insert_BD_Local("Col", Cadsql, Usuario, sincronizado, "")

    End Sub

    Function HayDatosColor() As Boolean
        Dim hayDatos As Boolean

        hayDatos = True
        If Trim(txtProducto.Text) <> "" Or Trim(txtCantidad.Text) <> "" Or Trim(txtRaiz.Text) <> "" Or Trim(txtMedio.Text) <> "" Or Trim(txtPuntas.Text) <> "" Or Trim(txtTiempoCalorColor.Text) <> "" Or Trim(txtObservacionesColor.Text) <> "" Or Trim(txtTipoCalorColor.Text) <> "" Then
            hayDatos = True
        Else
            hayDatos = False
        End If

        Return hayDatos
    End Function

    Private Sub LimpiarCampos()
        txtProducto.Text = ""
        txtCantidad.Text = ""
        txtRaiz.Text = ""
        txtMedio.Text = ""
        txtPuntas.Text = ""
        txtTiempoCalorColor.Text = ""
        txtTipoCalorColor.Text = ""
        txtObservacionesColor.Text = ""
    End Sub

    Private Sub DatosCamposColor(sender As Object, e As DataGridViewCellEventArgs) Handles gridColor.CellClick
        Dim observacionGrid As String

        If e.RowIndex > -1 Then
            Dim row As DataGridViewRow = gridColor.Rows(e.RowIndex)
            nId_Fila_Color = row.Cells("ID_RALLADORc").Value
            txtProducto.Text = row.Cells("PRODUCTO_Col").Value
            txtCantidad.Text = row.Cells("CANTIDAD_Col").Value
            txtRaiz.Text = row.Cells("RAIZ_Col").Value
            txtMedio.Text = row.Cells("MEDIO_Col").Value
            txtPuntas.Text = row.Cells("PUNTAS_Col").Value
            txtTiempoCalorColor.Text = row.Cells("TIEMPO_CALOR_Col").Value
            txtTipoCalorColor.Text = row.Cells("TIPO_CALOR_Col").Value

            observacionGrid = row.Cells("OBSERVACIONES_Col").Value
            observacionGrid = Replace(observacionGrid, "", "")

            txtObservacionesColor.Text = observacionGrid

            cmdAceptarColor.Left = cmdEliminarColor.Left + cmdEliminarColor.Width - 10
            cmdAceptarColor.Width = gridColor.Width - cmdEliminarColor.Width

            cmdEliminarColor.Visible = True
            cmdEliminarColor.Tag = e.RowIndex
            nIdVersa = row.Cells(4).Value
        End If
    End Sub

    Private Sub cmdEliminarColor_Click(sender As Object, e As EventArgs) Handles cmdEliminarColor.Click
        If cmdEliminarColor.Tag > -1 Then
            cn.Delete_BD_Local("Col", Usuario, sincronizado, "ID_RALLADORc=" & nId_Fila_Color)
            gridColor.Rows.RemoveAt(cmdEliminarColor.Tag)
            cmdEliminarColor.Tag = -1
            LimpiarCampos()
        End If
    End Sub

    Private Sub TextBox_Enter(sender As Object, e As EventArgs) Handles txtPuntas.GotFocus, txtRaiz.GotFocus, txtMedio.GotFocus, txtProducto.GotFocus, txtCantidad.GotFocus, txtObservacionesColor.GotFocus, txtTipoCalorColor.GotFocus, txtTiempoCalorColor.GotFocus
        sender.BackColor = foco.ObtenerColor_Foco
    End Sub

    Private Sub TextBox_Leave(sender As Object, e As EventArgs) Handles txtPuntas.LostFocus, txtRaiz.LostFocus, txtMedio.LostFocus, txtProducto.LostFocus, txtCantidad.LostFocus, txtObservacionesColor.LostFocus, txtTipoCalorColor.LostFocus, txtTiempoCalorColor.LostFocus
        sender.BackColor = foco.ObtenercolorTextBox
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim frm As New Buscar.Productos

        Dim productoSeleccionado As String
        productoSeleccionado = frm.Buscar(oConnection)
        If productoSeleccionado <> "" Then
            Dim sCodProducto As String
            Dim sDesProducto As String
            sCodProducto = Split(productoSeleccionado, ",")(0)
            sDesProducto = Split(productoSeleccionado, ",")(1)

            MuestraDatosProducto(sCodProducto)
        End If
    End Sub

    Private Sub MuestraDatosProducto(sCodProducto As String)
        Dim jdrArticulo As System.Data.DataTableReader = cn.ConsultaBD_DataTableReader("Select TextoVariable from Producto where Codigo='" + Replace(sCodProducto, "'", "''") + "'")

        If jdrArticulo.Read() Then
            txtProducto.Text = jdrArticulo("TextoVariable")
        End If
    End Sub
End Class
