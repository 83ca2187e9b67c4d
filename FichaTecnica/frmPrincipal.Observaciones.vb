Imports System.Data.OleDb

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Dim cargar_obs As Boolean
    Dim ultimacadena As String
    Dim ConPrincipal As OleDbConnection
    Dim miConfRegional As Utilidades.Redimensionar
    Dim colorear As Utilidades.Colorear
    Dim nomconta As String
    Dim strConBlobs As String
    Dim codequipo As String
    Dim codcliente As Long
    Dim clienteobs As Long

    Sub cargarObservacionesCli()
        Dim i As Long = frm_Constantes.INICIO_LISTA_OBSERVACIONES
        Dim dtsTabla As DataSet = New DataSet
        Dim mitabla As OleDbDataAdapter
        Dim Observacion As String
        Dim comparacioncliente As String = ""
        Dim comparacionnombre As String = ""
        Dim fecha As String
        Dim observaciones As String = ""
        Dim nfecha As String = ""
        Dim comparacionempleado As String = ""

        fecha = ""
        If cargar_obs = True Then
            Observacion = "SELECT TablaObsClientes.observacionObsCliente, TablaObsClientes.fechaentradaObsCliente, TablaObsClientes.idEmpleadoObsCliente, TablaObsClientes.nombreEmpresa, TablaObsClientes.nombreEmpleado FROM TablaObsClientes WHERE TablaObsClientes.idObsCliente = " & codcliente & " AND " & ultimacadena & " ORDER BY fechaentradaObsCliente DESC"
        Else
            Observacion = "SELECT TablaObsClientes.observacionObsCliente, TablaObsClientes.fechaentradaObsCliente, TablaObsClientes.idEmpleadoObsCliente, TablaObsClientes.nombreEmpresa, TablaObsClientes.nombreEmpleado " & "FROM TablaObsClientes WHERE TablaObsClientes.idObsCliente = " & codcliente & " ORDER BY fechaentradaObsCliente DESC"
        End If

        Observacion = Observacion + ";"
        mitabla = New OleDbDataAdapter(Observacion, ConPrincipal)
        dtsTabla.Reset()
        mitabla.Fill(dtsTabla, "TablaObsCliente")
        lb_Observaciones.Rows.Clear()

        If dtsTabla.Tables("TablaObsCliente").Rows.Count > frm_Constantes.NINGUNA_FILA Then

            lb_Observaciones.ColumnCount = frm_Constantes.NUMERO_COLUMNA_MOSTRAR_OBSERVACIONES
            lb_Observaciones.Columns(frm_Constantes.COLUMNA_OCULTA_FECHA_BUSQUEDA).Visible = frm_Constantes.VISIBLE_FECHA_BUSQUEDA
            lb_Observaciones.Columns(frm_Constantes.COLUMNA_BUSCADOR).Visible = frm_Constantes.VISIBLE_COLUMNA_BUSCADOR
            lb_Observaciones.Columns(frm_Constantes.COLUMNA_ORDENACION).Visible = frm_Constantes.VISIBLE_COLUMNA_ORDENACION
            lb_Observaciones.ColumnHeadersVisible = frm_Constantes.VISIBLE_TITULO_COLUMNAS
            lb_Observaciones.RowHeadersVisible = frm_Constantes.VISIBLE_TITULO_FILAS
            lb_Observaciones.Columns(frm_Constantes.COLUMNA_OBSERVACIONES).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            lb_Observaciones.Columns(frm_Constantes.COLUMNA_FECHA).FillWeight = frm_Constantes.ANCHO_COLUMNA_FECHA
            lb_Observaciones.Columns(frm_Constantes.COLUMNA_EMPLEADO).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            While i < dtsTabla.Tables("TablaObsCliente").Rows.Count

                Dim empres, Nombre As String
                empres = IIf(IsDBNull(dtsTabla.Tables("TablaObsCliente").Rows(i).Item("idEmpleadoObsCliente")), "", dtsTabla.Tables("TablaObsCliente").Rows(i).Item("idEmpleadoObsCliente"))
                Nombre = IIf(IsDBNull(dtsTabla.Tables("TablaObsCliente").Rows(i).Item("nombreEmpresa")), "", dtsTabla.Tables("TablaObsCliente").Rows(i).Item("nombreEmpresa"))

                If comparacioncliente = empres And comparacionnombre = Nombre Then

                    If dtsTabla.Tables("TablaObsCliente").Rows(i).Item("fechaentradaObsCliente") = frm_Constantes.NINGUNA_FILA Then
                        observaciones = observaciones + frm_Constantes.TEXTO_FECHA
                    End If
                    observaciones = observaciones & dtsTabla.Tables("TablaObsCliente").Rows(i).Item("observacionObsCliente")
                Else
                    AñadoObservaciones_grid(observaciones, comparacioncliente, nfecha, lb_Observaciones, comparacionempleado)
                    nfecha = dtsTabla.Tables("TablaObsCliente").Rows(i).Item("fechaentradaObsCliente")
                    comparacioncliente = dtsTabla.Tables("TablaObsCliente").Rows(i).Item("idEmpleadoObsCliente")
                    comparacionnombre = IIf(IsDBNull(dtsTabla.Tables("TablaObsCliente").Rows(i).Item("nombreEmpresa")), "", dtsTabla.Tables("TablaObsCliente").Rows(i).Item("nombreEmpresa"))

                    comparacionempleado = IIf(IsDBNull(dtsTabla.Tables("TablaObsCliente").Rows(i).Item("nombreEmpresa")), frm_Constantes.TEXTO_NOMBRE_TECNICO, dtsTabla.Tables("TablaObsCliente").Rows(i).Item("nombreEmpresa")) & frm_Constantes.TEXTO_DOS_PUNTOS_ESPACIO &
                        Mid(IIf(IsDBNull(dtsTabla.Tables("TablaObsCliente").Rows(i).Item("nombreEmpleado")), frm_Constantes.TEXTO_DOS_PUNTOS_ESPACIO,
                        dtsTabla.Tables("TablaObsCliente").Rows(i).Item("nombreEmpleado")), frm_Constantes.INICIO_CORTE_NOMBRE_EMPLEADO, frm_Constantes.FINAL_CORTE_NOMBRE_EMPLEADO)

                    observaciones = dtsTabla.Tables("TablaObsCliente").Rows(i).Item("observacionObsCliente")
                End If
                i += frm_Constantes.SUMAR_OBSERVACIONES_LISTA
            End While

            AñadoObservaciones_grid(observaciones, comparacioncliente, nfecha, lb_Observaciones, comparacionempleado)
        End If
    End Sub

    Sub AñadoObservaciones_grid(cadena As String, FECHA As String, empleado As String, lista As DataGridView, nomempleado As String)
        Dim Cadena1 As String = frm_Constantes.CADENA_VACIA
        Dim Cadena2 As String = frm_Constantes.CADENA_VACIA
        Dim Caden As String = frm_Constantes.CADENA_VACIA
        Dim I, j As Integer

        cadena = Replace(cadena, "%", frm_Constantes.ENTRE_LINEA_PENDIENTE, frm_Constantes.PRIMERA_ENTRE_LINEA,
            frm_Constantes.NINGUN_VALOR, CompareMethod.Binary)

        Caden = cadena

        cadena = Replace(cadena, frm_Constantes.TEXTO_FECHA, frm_Constantes.ENTRE_LINEA_PENDIENTE,
            frm_Constantes.PRIMERA_ENTRE_LINEA, frm_Constantes.NINGUN_VALOR, CompareMethod.Binary)

        If cadena <> frm_Constantes.CADENA_VACIA Then
            Cadena2 = nomempleado & frm_Constantes.TEXTO_DOS_PUNTOS_ESPACIO & cadena
            I = frm_Constantes.PRIMERA_CADENA
            j = frm_Constantes.EMPEZAR_CADENA
            While j < Len(Cadena2)
                I = frm_Constantes.PRIMERA_CADENA
                Cadena1 = Mid(Cadena2, j, I)
                If InStr(Cadena1, frm_Constantes.ENTRE_LINEA_PENDIENTE, CompareMethod.Binary) <> frm_Constantes.NO_ENCONTRADO Then
                    I = InStr(Cadena1, frm_Constantes.ENTRE_LINEA_PENDIENTE, CompareMethod.Binary) - frm_Constantes.IGNORAR_CARACTER
                    Cadena1 = Mid(Cadena1, frm_Constantes.PRIMERO_CADENA, I)
                    I = I + frm_Constantes.SIGUIENTE_CARACTER
                End If
                Cadena1 = Replace(Cadena1, frm_Constantes.ENTRE_LINEA_NUEVA_LINEA, frm_Constantes.CADENA_VACIA, frm_Constantes.PRIMERA_ENTRE_LINEA,
                    frm_Constantes.NINGUN_VALOR, CompareMethod.Binary)

                If Cadena1 Is DBNull.Value = frm_Constantes.CADENA_NULA Then
                    If Cadena1.Length > frm_Constantes.LONGITUD_MINIMA_CADENA Then
                        If Cadena1.Substring(frm_Constantes.INICIO_CADENA, frm_Constantes.LONGITUD_CADENA_COMPARAR) = frm_Constantes.TEXTO_DIVISION Then Cadena1 = Mid(Cadena1, frm_Constantes.PRIMERA_CADENA)
                    End If
                End If
                Dim fila As New DataGridViewRow()
                fila.CreateCells(lista)
                fila.Cells(frm_Constantes.COLUMNA_CODIGO_ORDENACION).Value = frm_Constantes.CADENA_VACIA
                fila.Cells(frm_Constantes.COLUMNA_OBSERVACIONES).Value = Cadena1
                fila.Cells(frm_Constantes.COLUMNA_EMPLEADO).Value = empleado
                fila.Cells(frm_Constantes.COLUMNA_FECHA_ORDENACION).Value = Caden
                fila.Cells(frm_Constantes.COLUMNA_FECHA).Value = FECHA
                If j = frm_Constantes.INICIO_CADENA Then fila.Cells(frm_Constantes.COLUMNA_FECHA_OCULTA_BUSQUEDA).Value = FECHA
                lista.Rows.Insert(lista.Rows.Count - frm_Constantes.PENULTIMA_FILA, fila)
                j = I + j
            End While
        End If
    End Sub

    Private Sub cmdNuevaObservacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevaObservacion.Click
        If txtObservaciones.Visible = frm_Constantes.OCULTO_OBSERVACIONES Then
            cmdNuevaObservacion.Text = "Escriba la observación y pulse sobre el boton para guardarlo"
            txtObservaciones.Top = lb_Observaciones.Top
            txtObservaciones.Left = lb_Observaciones.Left
            txtObservaciones.Width = lb_Observaciones.Width
            txtObservaciones.Height = lb_Observaciones.Height
            lb_Observaciones.Visible = frm_Constantes.VISIBLE_LISTA_OBSERVACIONES
            txtObservaciones.Visible = frm_Constantes.VISIBLE_TEXTO_OBSERVACIONES_TECNICOS
            txtObservaciones.Text = frm_Constantes.CADENA_VACIA
            txtObservaciones.Focus()
        Else
            Dim xy As Point = New Point(Me.Left + frHijo.Left + frOpciones.Left + frObservaciones.Left + (frm_Constantes.TOP_FORMULARIO_EMPLEADOS - frm_Constantes.MARGEN_PRINCIPAL), Me.Top + frHijo.Top + frOpciones.Top + frObservaciones.Top + (frm_Constantes.LEFT_FORMULARIO_EMPLEADOS + frm_Constantes.MARGEN_PRINCIPAL))

            Dim wh As Size = frObservaciones.Size

            Dim miForm As frmEmpleados = New frmEmpleados(ConPrincipal, nomconta, strConBlobs, xy, wh, miConfRegional, codequipo, frm_Constantes.OBTENER_COLOR_FILA)
            Dim resultado As DialogResult = miForm.ShowDialog
            ' Determino que el boton elegir en el formulario se ha Pulsado correctamente 
            If resultado = frm_Constantes.BOTON_ACEPTAR Then
                clienteobs = miForm.Valor
                cmdNuevaObservacion.Text = "Observación individual de " & lblNomCliente.Text
                GuardarObservacion(clienteobs, txtObservaciones.Text, codcliente, Date.Now)
                cargarObservacionesCli()
                lb_Observaciones.Visible = frm_Constantes.VISIBLE_LISTA_OBSERVACIONES
                txtObservaciones.Visible = frm_Constantes.OCULTO_OBSERVACIONES

            End If
        End If
    End Sub


    Private Sub txtObservaciones_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtObservaciones.GotFocus
        txtObservaciones.BackColor = colorear.ObtenerColor_Foco
        txtObservaciones.SelectionStart = frm_Constantes.ESTABLECER_CURSOR_POSICION_CERO
        txtObservaciones.SelectionLength = Len(txtObservaciones.Text)
    End Sub

    Private Sub txtObservaciones_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtObservaciones.LostFocus
        txtObservaciones.BackColor = colorear.ObtenercolorTextBox
    End Sub

End Class
