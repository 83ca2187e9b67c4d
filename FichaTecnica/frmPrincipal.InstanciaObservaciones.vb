' Partial form code that saves and edits free-text job observations in tbl_ObservacionesTrabajos,
' prints the technical sheet, and sets up the form's colours, size and translation. A single
' shared instance comes from Instance, and closing the form clears it so the next request builds a
' new one. GuardarObservacion first asks ObtenerNumObservacion for the client's next observation
' number, then writes the text as numbered 500-character rows under it. lanzarPrincipal must run
' before anything uses _colorear, because the edit box, the blink timer and the button colours all
' read it.
Imports System.Data.OleDb
Imports System.IO
Imports Utilidades
Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private esStandard As Boolean
    Private _nombreBD As String
    ''' <summary>
    ''' Chooses which zone button stays visible while the moulding text boxes hold text: 0 keeps
    ''' cmdZonaMF, 1 keeps cmdZonaL and 2 keeps cmdZonaP.
    ''' </summary>
    Private llprincipal As Integer
    Private serialFicha As String
    Private nombreCliente As String
    Private machineName As String
    Private numFicha As Integer
    Private numClicks As Long
    Private ConexBBDD As OleDbConnection
    Private ConexInformes As OleDbConnection
    ''' <summary>
    ''' Supplies the reference dimensions that lanzarPrincipal scales the form from.
    ''' </summary>
    Private r As Redimensionar
    Private disco As String
    Private proc As String
    ''' <summary>
    ''' Filled from r in lanzarPrincipal, then overwritten with the form's size once resizing has
    ''' run.
    ''' </summary>
    Private r_X As Double
    Private r_Y As Double
    Private idioma_formulario As String
    Private idiomaApp As String
    ''' <summary>
    ''' Captured at the end of lanzarPrincipal, after the theme is applied, so they hold the themed
    ''' colours rather than the designer defaults.
    ''' </summary>
    Private ColorNormalbtn_Salir_FlatBorder As System.Drawing.Color
    Private ColorNormalbtn_Salir_Text As System.Drawing.Color

    Public Shared ReadOnly Property Instance(conexion As OleDbConnection,
                                               disco As String,
                                               proc As String,
                                               tamaño As Redimensionar,
                                               idiomaTrad As String,
                                               codigocliente As Long,
                                               codigoEmpleado As Long) As frmPrincipal
        Get
            ' The arguments are used only when the form is first created; later calls just bring
            ' the existing form forward and ignore them.
            If _instance Is Nothing Then
                _instance = New frmPrincipal(conexion, disco, proc, tamaño, idiomaTrad, codigocliente, codigoEmpleado)
            Else
                _instance.Activate()
            End If

            Return _instance
        End Get
    End Property

    Public Sub GuardarObservacion(empleado As String, cadena As String, codCliente As String, FECHA As Date)
        Dim i As Integer
        Dim j As Integer
        Dim strsql As String
        Dim strcomas As String
        Dim numobservacion As Long
        ' The number is read before any insert, so every chunk of this observation shares it.
        numobservacion = ObtenerNumObservacion(codCliente)
        ' Line feeds are removed from cadena itself, and carriage returns only from the copy, so
        ' cadena still holds any carriage returns when the emptiness check below runs.
        cadena = Replace(cadena, Chr(10), "")
        strcomas = Replace(cadena, Chr(13), "")
        strcomas = Replace(strcomas, Chr(13), "")
        Dim caden As String = ""

        If (Len(cadena) > 0) Then

            ' Any remainder gets its own extra chunk. For example, 1120
            ' characters gives 3 rows of 500, 500 and 120.
            j = (Len(strcomas) + 499) \ 500
            For i = 0 To j - 1
                strsql = "Insert into tbl_ObservacionesTrabajos (CodigoCliente, Fecha, CodigoEmpleado, observaciones, Zona,NumeroObservacion) VALUES (" + CStr(Val(codCliente)) + ", "
                ' Access date literals go between # signs in month/day/year order; the invariant
                ' culture keeps the separators as "/" whatever the machine's locale.
                strsql = strsql + "#" + FECHA.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) + "#, "
                strsql = strsql + "'" + Replace(empleado, "'", "''") + "', "
                ' Each chunk is trimmed and its single quotes are doubled so it fits inside the
                ' SQL string literal. Zona, written just below, stores the 1-based chunk position
                ' so the pieces can be put back in order.
                strsql = strsql + "'" + Replace(Trim(Mid(strcomas, (500 * i) + 1, 500)), "'", "''") + "', "
                strsql = strsql + "" + CStr(i + 1) + ", "
                strsql = strsql + "" + CStr(numobservacion) + ")"
                _ConexionBD.Insert_BD_Local("tbl_ObservacionesTrabajos", strsql, _nombreBD, esStandard, "")
            Next i
        End If

    End Sub

    Public Function ObtenerNumObservacion(cod As String) As Long
        Dim numobs As Long = 1
        Dim lista As DataTableReader
        ' Val keeps only the leading numeric part of the code, so a code of "12A" queries client
        ' 12.
        lista = _ConexionBD.ConsultaBD_DataTableReader("Select MAX(NumeroObservacion) from tbl_ObservacionesTrabajos where CodigoCliente = " + CStr(Val(cod)))
        If lista.Read = True Then
            ' Access names an unaliased aggregate column Expr1000. The value is DBNull when the
            ' client has no rows yet; that case keeps the default of 1, and otherwise a maximum of
            ' 7 gives 8.
            If IsDBNull(lista.Item("Expr1000")) = True Then
            Else
                numobs = lista.Item("Expr1000") + 1
            End If
        End If
        Return numobs
    End Function

    Private Sub cmdModificarObservacion_Click(sender As Object, e As EventArgs) Handles cmdModificarObservacion.Click
        If lb_Observaciones.Rows.Count > 0 AndAlso lb_Observaciones.CurrentRow IsNot Nothing Then
            Dim Codigo As String
            Dim Nombre As String
            Dim obs As String
            ' The code, the name and the observation text are read from columns 5, 3 and 4 of the
            ' selected grid row.
            Codigo = lb_Observaciones.CurrentRow.Cells(5).Value.ToString
            Nombre = lb_Observaciones.CurrentRow.Cells(3).Value.ToString
            obs = lb_Observaciones.CurrentRow.Cells(4).Value.ToString

            If (lb_Observaciones.CurrentRow Is Nothing) = False Then
                If Codigo.Length > 0 Then
                    ' All three values are packed into the edit box's Tag, split by the "||!!|!"
                    ' marker, so they stay with the box while it is open.
                    txtobs.Tag = Codigo & "||!!|!" & Nombre & "||!!|!" & obs
                    ' The edit panel is placed over the grid's top-left corner and takes the focus
                    ' colour.
                    frModObsCaja.Top = lb_Observaciones.Top
                    frModObsCaja.Left = lb_Observaciones.Left
                    frModObsCaja.BackColor = _colorear.ObtenerColor_Foco
                    frModObs.BackColor = _colorear.ObtenerColor_Foco
                    frModObsCaja.Visible = True
                    frModObs.Visible = True
                    txtobs.Text = Nombre

                End If
            End If
        End If
    End Sub

    Private Sub cmdAceptarMod_Click(sender As Object, e As EventArgs) Handles cmdAceptarMod.Click
        ModificarObservacion()
    End Sub

    Private Sub cmdCancelarMod_Click(sender As Object, e As EventArgs) Handles cmdCancelarMod.Click
        frModObsCaja.Visible = False
    End Sub

    Private Sub lblNomCliente_Click(sender As Object, e As EventArgs) Handles lblNomCliente.Click

    End Sub

    Private Sub txtTipoMolde_TextChanged(sender As Object, e As EventArgs) Handles txtTiempoCalor.TextChanged, txtTipoCalor.TextChanged, txtTipoMolde.TextChanged, txtTiempoExposicion.TextChanged, txtObservacionesMolde.TextChanged
        ' Only the text box that raised the event is checked, not the other four, and reading Text
        ' from an Object relies on late binding.
        If sender.Text.Length > 0 Then
            Select Case llprincipal
                Case 0
                    cmdZonaL.Visible = False
                    cmdZonaP.Visible = False
                Case 1
                    cmdZonaMF.Visible = False
                    cmdZonaP.Visible = False
                Case 2
                    cmdZonaL.Visible = False
                    cmdZonaMF.Visible = False
            End Select

            tmrResaltoMoldeado.Enabled = True
        Else
            cmdZonaL.Visible = True
            cmdZonaP.Visible = True
            cmdZonaMF.Visible = True
            tmrResaltoMoldeado.Enabled = False
            ' Resetting to the exit button's colour leaves the blink timer's comparison in a known
            ' state for its next start.
            cmdAceptarMoldeados.BackColor = cmd_Salir.BackColor
        End If

    End Sub

    Private Sub tmrResaltoMoldeado_Tick(sender As Object, e As EventArgs) Handles tmrResaltoMoldeado.Tick
        ' Each tick swaps between the exit button's colour and the focus colour, which makes the
        ' accept button blink.
        If cmdAceptarMoldeados.BackColor = cmd_Salir.BackColor Then
            cmdAceptarMoldeados.BackColor = _colorear.ObtenerColor_Foco
        Else
            cmdAceptarMoldeados.BackColor = cmd_Salir.BackColor
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs)
        ' Passes cmdTrabajosMoldeados as the sender, so the handler runs as if that control raised
        ' the event.
        cmdAceptarMoldeados_Click(cmdTrabajosMoldeados, e)
    End Sub

    Private Sub cmdImprimir_Click(sender As Object, e As EventArgs) Handles bt_imprimir.Click
        ' A non-empty serial prints the sheet, and an empty one shows the printer warning form
        ' instead.
        If serialFicha.Length > 0 Then
            Dim impresion As New Ticket.Imprimir(_conexion, idiomaApp, True)
            impresion.ImprimirFichaTecnica(serialFicha, numFicha, numClicks, nombreCliente, machineName)
        Else
            Dim aviso As Ticket.frmAvisoImpresora = Ticket.frmAvisoImpresora.Instance(Me.ConexBBDD, Me.disco, Me.proc, Me.r, Me.idioma_formulario)
            aviso.Show()

        End If

    End Sub

    Private Sub txtTiempoCalorColor_TextChanged(sender As Object, e As EventArgs) Handles txtTiempoCalorColor.TextChanged

    End Sub

    Private Sub frmPrincipal_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

    End Sub

    Private Sub frmPrincipal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the shared reference lets Instance create a fresh form after this one closes.
        _instance = Nothing
    End Sub

    Private Sub lblDll_Click(sender As Object, e As EventArgs) Handles lblDll.Click
        lblDll.Text = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
        lblDll.Visible = False
    End Sub

    Public Sub lanzarPrincipal()

        inicializarFormulario()

        ' The colour helper is keyed by assembly name plus form type name. It is shared through
        ' oColor, foco and colorear, and aplicarColoresFormulario runs after ColorearFormulario so
        ' its panel colours are not overwritten.
        Me._colorear = New Colorear(Me.ConexBBDD, Me.disco, Me.proc, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & "." & Me.GetType().ToString)
        oColor = _colorear : foco = _colorear : colorear = _colorear
        Me._colorear.ColorearFormulario(Me)
        aplicarColoresFormulario()

        Me.r.ObtenerDimensiones(Me.r_X, Me.r_Y)
        Me.r.CambiarTamaño(Me, Me.Width, Me.Height, Me.r_X, Me.r_Y, False)

        ' After resizing, the actual form size becomes the reference for later scaling.
        Me.r_X = Me.Width
        Me.r_Y = Me.Height

        traducirIdiomaFormulario()
        ColorNormalbtn_Salir_Text = _colorear.Obtenercolorletra
        ColorNormalbtn_Salir_FlatBorder = cmd_Salir.FlatAppearance.BorderColor
    End Sub

    Private Sub aplicarColoresFormulario()

        frMolde.BackColor = _colorear.ObtenerColorPadre
        ' The three panels copy frMolde's colour so they blend into it.
        Panel2.BackColor = frMolde.BackColor
        Panel3.BackColor = frMolde.BackColor
        Panel4.BackColor = frMolde.BackColor

    End Sub

    Private Sub traducirIdiomaFormulario()
        ' Spanish is the form's own language, so only other languages are translated from the
        ' database.
        If Me.idioma_formulario <> "es" Then
            Me._idiomas = New Idiomas
            Me._idiomas.TraducirFormulario(Me.ConexBBDD, Me)
        End If
    End Sub

    Public Sub AbroConexionInformes()
        Dim conexstring As String = "Provider = Microsoft.ACE.OLEDB.12.0;Data Source = \\192.168.0.250\DiscoE\Bases_Datos_Vitales\BDFormulariosTPV.accdb;"
        ' The connection is only built here, not opened; callers must open it themselves.
        Me.ConexInformes = New OleDbConnection(conexstring)
    End Sub

    Public Function obtenerNombreBD() As String

        Dim ruta As String = ""

        ' Takes the file-name part of the data source, so a source of C:\x\Datos.accdb gives
        ' DATOS.ACCDB after the upper-casing below.
        ruta = Split(IO.Path.GetFileName(_conexion.DataSource), "\")(0)
        ' When the connection string mentions anejos or outputfile, in any letter case, the
        ' connection's Database name is used instead.
        If LCase(_ConexionBD._conexion.ConnectionString).Contains("anejos") Or LCase(_ConexionBD._conexion.ConnectionString).Contains("outputfile") Then
            ruta = _conexion.Database
        End If
        Return UCase(ruta)
    End Function


End Class
