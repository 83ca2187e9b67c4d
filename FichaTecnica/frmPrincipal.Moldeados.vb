Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private ConexionBD As Utilidades.ConexionBD
    Private conexionLocal As Boolean
    Private UsuarioConectado As String
    Private zonaActual As Integer
    Private ID_Moldeado As Long
    Private modoM As Boolean
    Private ID_FichaTecnica_En_Edicion As Long
    Private ID_ColorEnEdicion As Long

    Public Function HayDatosMoldeado() As Boolean
        Dim Hay As Boolean = True
        If Trim(txtTipoMolde.Text) = "" And Trim(txtTiempoCalor.Text) = "" And Trim(txtTiempoExposicion.Text) = "" And Trim(txtTipoCalor.Text) = "" And txtObservacionesMolde.Text.Length <= 0 Then
            Hay = False
        End If
        Return Hay
    End Function

    Private Sub cmdAceptarMoldeados_Click(sender As Object, e As EventArgs) Handles cmdAceptarMoldeados.Click
        'Grabar datos de moldeado
        If HayDatosMoldeado() Then
            'Aniadir otra fila
            Dim indice As Integer = gridMoldeados.Rows.Add()
            With gridMoldeados.Rows(gridMoldeados.Rows.Count - 1)
                .Cells(0).Value = Date.Now 'ponemos la fecha que corresponda
                .Cells(1).Value = nombreZona(zonaActual)
                .Cells(2).Value = txtTipoMolde.Text
                .Cells(3).Value = txtTiempoExposicion.Text
                .Cells(4).Value = IIf(chkCalor.Checked, "Si", "No")
                .Cells(5).Value = txtTiempoCalor.Text
                .Cells(6).Value = txtTipoCalor.Text
                .Cells(7).Value = txtObservacionesMolde.Text
            End With

            'Insertar en la BD
            GrabarMoldeado()
            cargarDatosMoldeado()
            limpiarMoldeado()
            cmdZonaL.Visible = True
            cmdZonaMF.Visible = True
            cmdZonaP.Visible = True

            cmdZonaMF.BackColor = cmd_Salir.BackColor
            cmdZonaP.BackColor = cmd_Salir.BackColor
            cmdZonaL.BackColor = cmd_Salir.BackColor
        Else
            MsgBox("No hay datos de moldeado que añadir.", vbInformation, "Moldeado")
            txtTipoMolde.Focus()
        End If
    End Sub

    Private Sub limpiarMoldeado()
        txtTipoMolde.Text = ""
        txtTiempoCalor.Text = ""
        txtTiempoExposicion.Text = ""
        txtTipoCalor.Text = ""
        txtObservacionesMolde.Text = ""

        cmdNuevoMoldeado.Visible = False
        cmdAceptarMoldeados.Visible = True
    End Sub

    Public Sub GrabarMoldeado()
        'Insert o Update
        Dim codigo As Long = obtenerCodigo("MOLDEADOS")
        Dim sql As String = ""
        sql = sql & "CODIGO=" & codigo & ", "
        sql = sql & "FICHAS_TECNICAS=" & ID_FichaTecnica_En_Edicion & ", "
        sql = sql & "ZONA=" & zonaActual & ", "
        sql = sql & "TIPO_DE_MOLDE=" & txtTipoMolde.Text & ", "
        sql = sql & "TIEMPO_DE_EXPOSICION_S=" & txtTiempoExposicion.Text & ", "
        sql = sql & "CON_CALOR=" & chkCalor.Checked & ", "
        sql = sql & "TIEMPO_DE_CALOR=" & txtTiempoCalor.Text & ", "
        sql = sql & "TIPO_DE_CALOR=" & txtTipoCalor.Text & ", "
        sql = sql & "OBSERVACIONES=" & txtObservacionesMolde.Text & ", "
        sql = sql & "COLORES_PRODUCTO=" & ID_ColorEnEdicion & ", "
        sql = sql & "FECHA_ALTA=" & Date.Now.ToShortDateString & ", "
        'Grabamos el registro en la BBDD
        ConexionBD.Insert_BD_Local("MOLDEADOS", sql, UsuarioConectado, conexionLocal, "")

    End Sub

    Public Function obtenerCodigo(tabla As String) As Long
        Dim valor As Long = 1

        Dim reader As DataTableReader = ConexionBD.ConsultaBD_DataTableReader("SELECT MAX(codigo) AS codigo FROM " & tabla)

        If reader.Read() Then
            If IsDBNull(reader("codigo")) = 0 Then
                valor = reader("codigo") + 1
            End If

        End If
        Return valor
    End Function

    Private Sub gridMoldeados_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridMoldeados.CellClick
        'Al clickar, debe de pasar por una subrutina que ponga el fondo a los mismo colores
        If e.RowIndex < 0 Then Exit Sub

        modoM = True
        Dim fila As DataGridViewRow = gridMoldeados.Rows(e.RowIndex)
        Select Case fila.Cells(1).Value
            Case nombreZona(1)
                ponerColorFondoBoton(cmdZonaMF, True)
            Case nombreZona(2)
                ponerColorFondoBoton(cmdZonaL, True)
            Case nombreZona(3)
                ponerColorFondoBoton(cmdZonaP, True)
        End Select

        ID_Moldeado = fila.Cells(8).Value

        txtTipoMolde.Text = fila.Cells(2).Value
        txtTiempoExposicion.Text = fila.Cells(3).Value
        chkCalor.Checked = IIf(fila.Cells(4).Value = "Si", True, False)
        txtTiempoCalor.Text = fila.Cells(5).Value
        txtTipoCalor.Text = fila.Cells(6).Value
        txtObservacionesMolde.Text = fila.Cells(7).Value

        cmdAceptarMoldeados.Visible = False
        cmdEliminar.Visible = True
        cmdNuevoMoldeado.Left = cmdEliminar.Left + cmdEliminar.Width - 90
        cmdNuevoMoldeado.Top = cmdEliminar.Top
        cmdNuevoMoldeado.Visible = True
        cmdEliminar.Tag = e.RowIndex
    End Sub

    Private Sub cargarDatosMoldeado()
        Dim sql As String = "SELECT *  FROM TABLA_MOLDEADOS WHERE FICHAS_TECNICAS ='" & ID_FichaTecnica_En_Edicion & "' ORDER BY CODIGO DESC"

        Dim reader As DataTableReader = ConexionBD.ConsultaBD_DataTableReader(sql)
        gridMoldeados.Rows.Clear()
        While reader.Read()
            gridMoldeados.Rows.Add()
            Dim fila As DataGridViewRow = gridMoldeados.Rows(gridMoldeados.Rows.Count - 1)
            fila.Cells(8).Value = reader(0)
            fila.Cells(0).Value = reader(10)
            fila.Cells(1).Value = nombreZona(CInt(reader(2)))
            fila.Cells(2).Value = reader(3)
            fila.Cells(3).Value = reader(4)
            fila.Cells(4).Value = IIf(CBool(reader(5)), "Si", "No")
            fila.Cells(5).Value = reader(6)
            fila.Cells(6).Value = reader(7)
            fila.Cells(7).Value = reader(9)
        End While
    End Sub

    Private Sub cmdEliminar_Click(sender As Object, e As EventArgs) Handles cmdEliminar.Click
        If cmdEliminar.Tag > -1 Then
            ConexionBD.Delete_BD_Local("TABLA_MOLDEADOS", UsuarioConectado, conexionLocal, "CODIGO=" & ID_Moldeado)
            gridMoldeados.Rows.RemoveAt(CInt(cmdEliminar.Tag))
            cmdEliminar.Tag = -1

            cmdMoldeados_Click(cmdTrabajosMoldeados, e)
        End If

    End Sub

    Private Sub cargarDatosColores()
        Dim sql As String = "SELECT *  FROM TABLA_COLORES_PRODUCTO WHERE FICHAS_TECNICAS ='" & ID_FichaTecnica_En_Edicion & "' ORDER BY CODIGO DESC"

        Dim reader As DataTableReader = ConexionBD.ConsultaBD_DataTableReader(sql)
        gridColor.Rows.Clear()
        While reader.Read()
            Dim indice As Integer = gridColor.Rows.Add()
            Dim fila As DataGridViewRow = gridColor.Rows(gridColor.Rows.Count - 1)
            fila.Cells(0).Value = reader(0)
            fila.Cells(1).Value = reader(7)
            fila.Cells(2).Value = reader(2)
            fila.Cells(3).Value = reader(28)
            fila.Cells(4).Value = reader(28)
            fila.Cells(5).Value = reader(4)
            fila.Cells(6).Value = reader(5)
            fila.Cells(7).Value = reader(9)
            fila.Cells(8).Value = reader(14)
            fila.Cells(9).Value = reader(15)
        End While
    End Sub

End Class
