Imports System.Data.OleDb
Imports Utilidades

''' <summary>
''' The members of the sheet that its other files call and that none of them holds: the start of
''' the form, the panel loads, the zone of a molding and the change of a note.
''' </summary>
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>The separator of the field list that GrabarCarac hands to Insert_BD_Local.</summary>
    Private Const cComa As String = ","
    ''' <summary>The licence types that open the sheet: a single-user one always, an evaluation one while in date.</summary>
    Private Const TIPO_LIC_LITE As Integer = Licencia.Monousuario
    Private Const TIPO_LIC_FREE_30DIAS As Integer = Licencia.Evaluacion

    ''' <summary>
    ''' Builds the controls and hands what the constructor received on to the names the other files
    ''' of the form read it under; all panels take one place.
    ''' </summary>
    Private Sub inicializarFormulario()
        InitializeComponent()
        oConexion = _ConexionBD : ConexionBD = _ConexionBD : cn = _ConexionBD
        ConexBBDD = _conexion : ConPrincipal = _conexion : oConnection = _conexion : MiConexionBDAux = _conexion
        r = _redimensionar : oRedimensionar = _redimensionar : miConfRegional = _redimensionar
        disco = _nombre_disco : PathApp = _nombre_disco : nomconta = _nombre_disco : machineName = _nombre_disco
        proc = _nombre_proc : IdDispositivo = _nombre_proc : strConBlobs = _nombre_proc
        idioma_formulario = _idiomaTrad : idiomaApp = _idiomaTrad : codequipo = _idiomaTrad
        ' The customer's sheet: its notes, characteristics, moldings and colour works, and its printout.
        IdCliente = _CodigoCliente : codcliente = _CodigoCliente : ID_FichaTecnica_En_Edicion = _CodigoCliente : nID_Color = _CodigoCliente : numFicha = _CodigoCliente
        IdUsuario = codigoEmp : Usuario = CStr(codigoEmp)
        ' The machine's identity (disk and processor) is the serial the sheet is printed with.
        serialFicha = _DiscoProc
        RedimensionarFormularios()
    End Sub

    ''' <summary>The header shows the window's title.</summary>
    Private Sub PonerTituloProgama()
        lblTitulo.Text = Me.Text
    End Sub

    ''' <summary>The header's image: a blank placeholder (the program's images are not in the source).</summary>
    Private Sub PonerImagenTop2()
        ImagenTitulo.BackgroundImage = New Bitmap(Math.Max(1, ImagenTitulo.Width), Math.Max(1, ImagenTitulo.Height))
    End Sub

    ''' <summary>Once the licence is checked the sheet opens for its customer: the customer's data on every panel, then the characteristics panel.</summary>
    Private Sub cmdCaracteristicas_Click_1(sender As Object, e As EventArgs)
        cargarNomCliente()
        nombreCliente = lblNomCliente.Text
        cmdCaracteristicas_Click(sender, e)
    End Sub

    ''' <summary>Lists the colour works of the sheet (table Col), newest first.</summary>
    Private Sub CargarTrabajosColor()
        gridColor.Rows.Clear()
        Using cmd As New OleDbCommand("SELECT * FROM Col WHERE FICHAS_TECNICAS = ? ORDER BY codigo DESC", _conexion)
            cmd.Parameters.Add(New OleDbParameter("", nID_Color))
            Using lector = cmd.ExecuteReader()
                While lector.Read()
                    Dim fila = gridColor.Rows(gridColor.Rows.Add())
                    fila.Cells("ID_RALLADORc").Value = lector("codigo")
                    For Each campo In {"FECHA", "PRODUCTO", "CANTIDAD", "RAIZ", "MEDIO", "PUNTAS", "TIEMPO_CALOR", "TIPO_CALOR", "OBSERVACIONES"}
                        fila.Cells(campo & "_Col").Value = lector(campo)
                    Next
                End While
            End Using
        End Using
    End Sub

    ''' <summary>The name of a molding's zone as the moldings grid shows it: its button's Tag (1 cmdZonaMF, 2 cmdZonaL, 3 cmdZonaP); "" for none.</summary>
    Private Function nombreZona(codigoZona As Integer) As String
        Select Case codigoZona
            Case 1 : Return CStr(cmdZonaMF.Tag)
            Case 2 : Return CStr(cmdZonaL.Tag)
            Case 3 : Return CStr(cmdZonaP.Tag)
        End Select
        Return ""
    End Function

    ''' <summary>Marks a zone button in the focus colour, or returns it to the exit button's colour.</summary>
    Private Sub ponerColorFondoBoton(boton As Button, activo As Boolean)
        boton.BackColor = If(activo, oColor.ObtenerColor_Foco, cmd_Salir.BackColor)
    End Sub

    ''' <summary>
    ''' Hands the chosen zone (gCodzona, its button's Tag) on to the molding being entered: its code
    ''' (zonaActual) and the zone button that stays while typing (llprincipal: 0 MF, 1 L, 2 P).
    ''' </summary>
    Private Sub gPasarPuntosGrid()
        zonaActual = 0
        For z = 1 To 3
            If nombreZona(z) = gCodzona Then zonaActual = z
        Next
        llprincipal = zonaActual - 1
    End Sub

    ''' <summary>
    ''' Saves the text of the edit box over the note chosen in the list (txtobs.Tag: the employee's
    ''' code, the note's text and the line, as cmdModificarObservacion packs them), closes the box
    ''' and lists the notes again.
    ''' </summary>
    Private Sub ModificarObservacion()
        Dim elegida = Split(CStr(txtobs.Tag), "||!!|!")
        Using cmd As New OleDbCommand("UPDATE tbl_ObservacionesTrabajos SET observaciones = ? WHERE CodigoCliente = ? AND CodigoEmpleado = ? AND observaciones = ?", _conexion)
            For Each valor In New Object() {txtobs.Text, codcliente, elegida(0), elegida(1)}
                cmd.Parameters.Add(New OleDbParameter("", valor))
            Next
            cmd.ExecuteNonQuery()
        End Using
        frModObsCaja.Visible = False
        cargarObservacionesCli()
    End Sub

    ''' <summary>The machine's disk and processor identity, as the start takes it.</summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = New VariablesIniciales().localizarProcesador(procesador)
    End Sub
End Class
