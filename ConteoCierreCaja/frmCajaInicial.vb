' Collects an opening cash amount in a modal dialog. The constructor stores the connection, paths,
' resizer and decimal count, then lanzarPrincipal builds the controls, applies colors, resizes the
' form and, when needed, translates it. Keystrokes in txtCajaInicial pass through
' Comprobaciones.textoNumerico with numdecimales, and Enter runs the same check as the accept
' button. A valid entry is kept in caja_inicial and the dialog returns OK, while the exit button
' returns Cancel.
Imports System.Data.OleDb
Imports Utilidades.CadenasConstantes
Imports Utilidades.StringNumerOperations
Imports Utilidades


Partial Public Class frmCajaInicial
    Inherits System.Windows.Forms.Form

    Dim conn As OleDbConnection
    Dim cn As OleDbConnection
    Private bd As Utilidades.ConexionBD
    Dim disco As String
    Dim proc As String
    Dim miRedimen As Redimensionar
    Dim MiColorear As Colorear
    Dim vi As New VariablesIniciales
    Private Width_Inicial As Double
    Private Height_Inicial As Double
    Private conex As String
    Private _ver As String
    Dim idi As String
    Dim traductor As Idiomas
    Dim colorBorde As Color
    Dim colorLetra As Color
    Dim numdecimales As Integer = 2
    ''' <summary>
    ''' The caller reads this after the dialog closes. Only a successful accept changes it, so on
    ''' Cancel it keeps 0.
    ''' </summary>
    Friend caja_inicial As Double = 0

    Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal _proc As String, _
                   ByVal tamaño As Redimensionar, ByVal idiomaTrad As String, _
                   ByVal _numdecimales As Integer)

        conn = conexion
        bd = New Utilidades.ConexionBD(conn)
        Me.disco = disco
        Me.proc = _proc
        MiColorear = New Colorear(conn, Me.disco, Me.proc, _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Name & puntos & Me.GetType.ToString)
        miRedimen = tamaño
        idi = idiomaTrad
        ' Plain concatenation, so no separator is inserted between disco and proc.
        conex = Me.disco & Me.proc

        numdecimales = _numdecimales

        ' Runs inside the constructor, so coloring, sizing and translation are done before the
        ' form is shown.
        lanzarPrincipal()

    End Sub

    Sub lanzarPrincipal()
        IniciarComponentes()
        MiColorear.ColorearFormulario(Me)
        ' The resizer reports its reference size first and the form is scaled from it. The fields
        ' are then overwritten with the scaled size for later resizes.
        miRedimen.ObtenerDimensiones(Width_Inicial, Height_Inicial)
        miRedimen.CambiarTamaño(Me, Me.Width, Me.Height, Width_Inicial, Height_Inicial, True)
        'ahora guardo las dimensiones originales del formulario,
        'para coger estos datos a la hora de redimensionar.
        Width_Inicial = Me.Width
        Height_Inicial = Me.Height
        comprobarIdiomaTrad()
        colorLetra = MiColorear.Obtenercolorletra
        colorBorde = cmd_Salir.FlatAppearance.BorderColor
    End Sub

    Private Sub comprobarIdiomaTrad()
        ' Translation is skipped when the language key equals claves(36). Otherwise Idiomas
        ' processes the form using the database connection.
        If idi <> claves(36) Then
            traductor = New Idiomas
            traductor.TraducirFormulario(conn, Me)
        End If
    End Sub

    Private Sub cmd_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub txtCajaInicial_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCajaInicial.GotFocus
        txtCajaInicial.BackColor = MiColorear.ObtenerColor_Foco
        txtCajaInicial.SelectAll()
    End Sub

    Private Sub txtCajaInicial_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCajaInicial.KeyPress
        ' Enter triggers validation, which may close the dialog, instead of being typed. Every
        ' other key is replaced by whatever textoNumerico returns.
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            cmd_Aceptar_Click(cmd_Aceptar, policia)
        Else
            Dim miComprobacion As New Comprobaciones
            e.KeyChar = miComprobacion.textoNumerico(e.KeyChar, sender, numdecimales)
        End If
    End Sub

    Private Sub txtCajaInicial_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCajaInicial.LostFocus
        txtCajaInicial.BackColor = MiColorear.ObtenercolorTextBox
    End Sub

    Private Sub cmd_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Aceptar.Click

        ' An empty box fails the length test and non-numeric text fails IsNumeric, so CDbl only
        ' runs on input it can convert.
        If txtCajaInicial.Text.Length > cero AndAlso IsNumeric(txtCajaInicial.Text) Then
            caja_inicial = CDbl(txtCajaInicial.Text)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            ' The error message reuses the label's current caption with dospuntos removed. Focus
            ' then returns to the box for another try.
            MsgBox(Label1.Text.Replace(dospuntos, ""), vbCritical, Me.Text)
            txtCajaInicial.Focus()
        End If

    End Sub

    Private Sub txtCajaInicial_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCajaInicial.TextChanged

    End Sub
End Class
