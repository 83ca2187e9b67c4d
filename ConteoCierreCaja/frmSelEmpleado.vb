Imports System.Data.OleDb
Imports System.IO.File
Imports Utilidades
Imports PanelTactil

''' <summary>
''' A touch-panel login dialog that lists employees from the database and returns the chosen
''' employee's id once their password is confirmed. The constructor stores the connection and data
''' paths, then builds the form, colours it, resizes it and translates it. On load, the title comes
''' from the main company query and each row of qempleados becomes a panel button carrying a
''' cEmpleados record. Clicking a button copies that record's id and password into the Tags of
''' lblNomEmpleado and txtPW, which the Accept button and the Enter key then check. After an OK
''' result the caller reads codEmpleadoSel.
''' </summary>
Public Class frmSelEmpleado
    Private conn As OleDbConnection
    Private dtconex As ConexionBD
    Private Cn As OleDbConnection
    Private discoDatos, rutaOrigenDatos, discoProcesador As String
    Private AltoForm As Double
    Private AnchoForm As Double
    Private IdiomaT As String
    Dim colorear As Colorear
    Dim colorLetra As Color
    Dim smoneda As String
    Dim RedimensionForm As Redimensionar
    Private varGen As New VariablesIniciales
    Dim clasetraduccion As Idiomas
    Dim ColorBorde As Color


    ''' <summary>
    ''' The fields are assigned before lanzarPrincipal runs, because it calls InitializeComponent
    ''' and then uses colorear. The colour scheme is looked up by the assembly name joined to this
    ''' form's type name.
    ''' </summary>
    Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal _proc As String, ByVal tamaño As Redimensionar, ByVal idiomaTrad As String)

        conn = conexion
        dtconex = New ConexionBD(conn)
        discoDatos = disco
        rutaOrigenDatos = _proc
        colorear = New Utilidades.Colorear(conn, discoDatos, rutaOrigenDatos, Reflection.Assembly.GetExecutingAssembly.GetName().Name & "." & Me.GetType.ToString)
        RedimensionForm = tamaño
        Me.IdiomaT = idiomaTrad
        discoProcesador = discoDatos & rutaOrigenDatos
        lanzarPrincipal()
    End Sub


    Sub lanzarPrincipal()
        InitializeComponent()
        colorear.ColorearFormulario(Me)
        ' The size fields go to the resizer first; afterwards they are reset to the form's actual
        ' size.
        RedimensionForm.ObtenerDimensiones(AnchoForm, AltoForm)
        RedimensionForm.CambiarTamaño(Me, Me.Width, Me.Height, AnchoForm, AltoForm, varGen.EstiloApli)
        Me.AnchoForm = Me.Width
        Me.AltoForm = Me.Height
        TraducirFormulario()
        Me.colorLetra = colorear.Obtenercolorletra
        Me.ColorBorde = Me.cmd_Salir.FlatAppearance.BorderColor
    End Sub

    Private Sub TraducirFormulario()
        ' Translation is skipped when the requested language equals the application's base
        ' language.
        If IdiomaT = varGen.VersionAplicacion Then
            Exit Sub
        End If

        clasetraduccion = New Utilidades.Idiomas
        clasetraduccion.TraducirFormulario(conn, Me)
    End Sub


    ''' <summary>
    ''' The employee panels are built here rather than in the constructor, so the title and panels
    ''' are filled each time the form loads.
    ''' </summary>
    Private Sub frmSelEmpleado_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtconex = New Utilidades.ConexionBD(conn)
        Me.CargarDatosFormulario_sin_Modal()
        Me.CargarEmpleados()
        Dim app As New Utilidades.Utilidades1(dtconex, discoDatos, rutaOrigenDatos, Application.ProductName, Application.StartupPath)
        Dim tipo As Integer = app.ObtenerTipoLic
        ' This runs after CargarEmpleados, so each panel's label colour is the one lblTitulo had
        ' before this line.
        Me.lblTitulo.ForeColor = colorear.ObtenerColorPadre
    End Sub

    ''' <summary>
    ''' Only the first row is used. If there is no row, the title keeps its designer text.
    ''' </summary>
    Private Sub CargarDatosFormulario_sin_Modal()
        Dim reg As OleDbDataReader
        'estos datos nos los saca de la empresa nuestra
        reg = dtconex.ConsultaBD("select * from qEmpresaPrincipal")
        If reg.Read Then
            Me.lblTitulo.Text = reg("Nombre")


        End If
        reg.Close()

    End Sub

    Private Function Obtenertxt_Empr(ByVal empresa As Integer) As String

        Dim sql As String

        Obtenertxt_Empr = ""

        sql = "Select Valor From rCEMPRESAS WHERE Empresa = " & empresa

        Dim reg As OleDbDataReader
        reg = dtconex.ConsultaBD(sql)
        If reg.Read Then
            Me.lblTitulo.Text = reg("Nombre")
        End If

    End Function

    ''' <summary>
    ''' Creates one panel per employee row, in query order, and hands the whole list to
    ''' panelEmpleados in a single call. imgPer counts rows from 1 and drives the fallback colours.
    ''' </summary>
    Private Sub CargarEmpleados()
        Dim imgPer As Integer = 1

        Dim listaPersonas As New List(Of Object)

        Dim reg As OleDbDataReader
        reg = dtconex.ConsultaBD("select * from qempleados")
        Do While reg.Read

            objPanel_Empleado = New ObjetoPanel

            'Cargamos la imagen en el buffer
            If IsDBNull(reg("ImagenCat")) = False Then
                ' A picture loads only when the name is longer than 12 characters and the file
                ' exists under Recursos beside the executable. Otherwise the panel has no image.
                If reg("ImagenCat").ToString.Length > 12 Then

                    If System.IO.File.Exists(Application.StartupPath & "\Recursos\" & reg("ImagenCat")) Then
                        objPanel_Empleado.ImagenPictureBox = Image.FromFile(Application.StartupPath & "\Recursos\" & reg("ImagenCat"))
                    End If
                End If
            End If

            If IsNumeric(reg("ColorCruz")) Then
                ' Keeps the stored RGB but forces alpha to 255. For example, a stored value of 255
                ' would be fully transparent blue and becomes opaque blue.
                objPanel_Empleado.ColorBoton = Color.FromArgb(255, Color.FromArgb(CInt(reg("ColorCruz"))))
            Else
                'Como no hay color lo asigno con el model
                objPanel_Empleado.ColorBoton = AsignarColorModel(imgPer Mod 4)
            End If

            objPanel_Empleado.AlineacionTextoLabel = ContentAlignment.MiddleRight
            objPanel_Empleado.ColorLetraLabel = Me.lblTitulo.ForeColor
            objPanel_Empleado.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
            objPanel_Empleado.FuenteTextoBoton = New Font("Arial", 11, FontStyle.Bold)

            objPanel_Empleado.TextoLabel = reg("nombre") & " " & reg("Descr")

            objPanel_Empleado.Anchor = AnchorStyles.Left
            ' Every column is stored with ToString, so a DBNull field is stored as an empty
            ' string.
            Dim cpersona As New cEmpleados(reg("IdEmpleado").ToString, reg("nombre").ToString, reg("Descr").ToString, reg("ImagenCat").ToString, reg("ColorCruz").ToString, reg("margenlcd").ToString, reg("PW").ToString)

            objPanel_Empleado.Valor = cpersona

            ' Every panel shares one handler, which finds its employee through Valor.
            AddHandler objPanel_Empleado.ClickBoton, AddressOf BotonPanelTactil_Empleado

            listaPersonas.Add(objPanel_Empleado)
            imgPer += 1
        Loop
        reg.Close()


        Me.panelEmpleados.MostrarLista(listaPersonas)


    End Sub


    ''' <summary>
    ''' An immutable record of one employee row, attached to a panel so the click handler can
    ''' recover the id, name and password.
    ''' </summary>
    Private Class cEmpleados
        Private _IdEMPLEADO As String
        Private _Nombre As String
        Private _DescrEMPLEADO As String
        Private _ImagenCat As String
        Private _ColorCruz As String
        Private _MargenLcd As String
        Private _PW As String


        Public Sub New(ByVal id As String, ByVal nombre As String, ByVal descrPersona As String, ByVal imagen As String, ByVal ColorCruz As String, ByVal margenLcd As String, ByVal PW As String)

            _idEMPLEADO = id
            _Nombre = nombre
            _DescrEMPLEADO = descrPersona
            _ImagenCat = imagen
            _ColorCruz = ColorCruz
            _MargenLcd = margenLcd
            _PW = PW
        End Sub

        Public ReadOnly Property Id() As String
            Get
                Return _idEMPLEADO
            End Get
        End Property

        Public ReadOnly Property NombreEmpleado() As String
            Get
                Return _Nombre
            End Get
        End Property

        Public ReadOnly Property DescrEmpleado() As String
            Get
                Return _DescrEMPLEADO
            End Get
        End Property

        Public ReadOnly Property ImagenCat() As String
            Get
                Return _ImagenCat
            End Get
        End Property

        Public ReadOnly Property ColorCruz() As String
            Get
                Return _colorCruz
            End Get
        End Property

        Public ReadOnly Property MargenLcd() As String
            Get
                Return _MargenLcd
            End Get
        End Property

        Public ReadOnly Property PW() As String
            Get
                Return _PW
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The caller passes imgPer Mod 4, so only 0–3 arrive. Rows 1, 2, 3 and 4 get Zoom3, Zoom2,
    ''' Zoom1 and Zoom4, and then the cycle repeats.
    ''' </summary>
    Private Function AsignarColorModel(ByVal numcolumna As Object) As Color

        Select Case numcolumna
            Case 0
                Return colorear.ObtenercolorZoom4
            Case 1
                Return colorear.ObtenercolorZoom3
            Case 2
                Return colorear.ObtenercolorZoom2
            Case 3
                Return colorear.ObtenercolorZoom1
            Case Else
                'No hay color
        End Select


    End Function
    ''' <summary>
    ''' Stays 0 unless the dialog closes with OK.
    ''' </summary>
    Public codEmpleadoSel As Long = 0

    ''' <summary>
    ''' Counts wrong passwords entered during this dialog's life.
    ''' </summary>
    Private numIntentosLogin As Integer = 0


    Private Sub cmd_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' With no employee chosen, nothing happens. An employee with an empty password is accepted
    ''' when the box is empty.
    ''' </summary>
    Private Sub cmd_Aceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Aceptar.Click
        If Me.lblNomEmpleado.Tag Is Nothing Then

        Else

            If Me.txtPW.Tag = Me.txtPW.Text Then
                Me.codEmpleadoSel = Long.Parse(CStr(Me.lblNomEmpleado.Tag))
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else

                ' Attempts 1–3 each show the warning and add one to the count. A fourth wrong
                ' password closes the dialog with Cancel.
                If Me.numIntentosLogin < 3 Then
                    MsgBox("Contraseña incorrecta.", vbOKOnly + vbCritical, "Advertencia")
                    Me.numIntentosLogin = Me.numIntentosLogin + 1
                Else
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Me.Close()
                End If

            End If
        End If
    End Sub


    ''' <summary>
    ''' Selection only fills the labels and Tags. Nothing is returned until Accept succeeds.
    ''' </summary>
    Private Sub BotonPanelTactil_Empleado(ByVal sender As Object, ByVal e As Object)

        Dim botonAux As PanelTactil.ObjetoPanel = e

        ''SACAMOS CONTRASEÑA
        Dim Emp As cEmpleados = CType(botonAux.Valor, cEmpleados)


        'ponemos el id que hemos pulsado para cogerlo en el evento ok del boton
        Me.lblNomEmpleado.Text = Emp.NombreEmpleado & " " & Emp.DescrEmpleado

        Me.lblNomEmpleado.Tag = Emp.Id

        ' The expected password lives in the Tag, and cmd_Aceptar_Click compares the typed text
        ' against it.
        Me.txtPW.Tag = IIf(IsDBNull(Emp.PW), "", Emp.PW)

        Me.txtPW.Text = ""
        ' An empty password hides the entry controls, so Accept succeeds straight away.
        If Me.txtPW.Tag = "" Then
            Me.Label1.Visible = False
            Me.txtPW.Visible = False
        Else
            Me.Label1.Visible = True
            Me.txtPW.Visible = True
            Me.txtPW.Focus()
        End If

    End Sub

    Private Sub pw_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPW.GotFocus
        Me.txtPW.BackColor = colorear.ObtenerColor_Foco

    End Sub
    Private Sub pw_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPW.LostFocus
        Me.txtPW.BackColor = colorear.ObtenercolorTextBox
    End Sub

    Private Sub txtPW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPW.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then
            ' Enter runs the same check as the Accept button, including the attempt count.
            cmd_Aceptar_Click(cmd_Aceptar, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Paints a vertical gradient from white at the top to the scheme's child colour across the
    ''' panel's height, starting at offset (29, 5).
    ''' </summary>
    Private Sub fr_menu_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles fr_menu.Paint
        Dim XIni As Integer
        Dim YIni As Integer
        Dim ancho As Integer
        Dim alto As Integer
        Dim inicioColor, finColor As Color
        Dim dibujarBrush As Drawing2D.LinearGradientBrush
        Const Separacion As Integer = 6
        XIni = 5
        YIni = 29
        ancho = sender.Width
        alto = sender.Height

        inicioColor = Color.White
        finColor = colorear.ObtenercolorHijo


        ' Create linear gradient brush. 
        dibujarBrush = New Drawing2D.LinearGradientBrush( _
           New Point(YIni, XIni), _
           New Point(YIni, XIni + alto), _
           inicioColor, _
           finColor)


        ' Create rectangle. 
        e.Graphics.FillRectangle(dibujarBrush, YIni, XIni, ancho, alto)
        dibujarBrush.Dispose()


        XIni = XIni + (alto + Separacion)
    End Sub

    ''' <summary>
    ''' Sets the three labels to a transparent background and black text on every paint, overriding
    ''' whatever colorear gave them.
    ''' </summary>
    Private Sub lblNomEmpleado_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblNomEmpleado.Paint, Label2.Paint, Label1.Paint
        sender.backcolor = Color.Transparent
        sender.forecolor = Color.Black
    End Sub

    ''' <summary>
    ''' Focus is requested again once the form is visible, because a focus call during load may not
    ''' take effect.
    ''' </summary>
    Private Sub frmSelEmpleado_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.txtPW.Focus()
    End Sub
End Class
