' Shows the employees as touch buttons in a dialog that is sized, coloured and optionally
' translated, and returns the chosen employee's caller number. The constructor builds and
' positions the form. Load reads the COLORES flag and the EMPLEADO rows, and each row becomes an
' ObjetoPanel that carries a Datos record and is wired to one shared click handler. A click on a
' button with a numeric caller number stores that number in Valor and closes the form with OK,
' while the cancel handlers close it with Cancel. Toggling the panel's colour setting writes the
' new flag back to COLORES, so the choice carries over to later openings.
Imports System.Data.OleDb
Imports System.IO
Imports Utilidades
Imports PanelTactil

Public Class frmEmpleados
    Private zoomAnchoAltoPanel4 As Double
    Private zoomAnchoAltoPanel3 As Double
    Private separarEmpleadosPorColores As Boolean
    Private modoTablet As Boolean = False
    Private objColores As Colorear
    Private objRedimensionar As Redimensionar
    Private idioma As String
    Private objIdiomas As Idiomas
    Private conex As OleDbConnection
    Private discoEmpresas As String
    Private proc As String
    ''' <summary>
    ''' Backs Valor and stays 0 until a button with a numeric caller number is clicked, so it is
    ''' only set before an OK result.
    ''' </summary>
    Private IDTouch As Long = 0
    ''' <summary>
    ''' Defaults to True, and Load overwrites it from COLORES when a flagged row exists.
    ''' </summary>
    Private colorListaActivado As Boolean = True
    ''' <summary>
    ''' Created in Load, so ConsultaEmpleados and the colour-change handler both rely on Load having
    ''' run first.
    ''' </summary>
    Private con As ConexionBD
#Region "Paneles Adicionales"
    Friend WithEvents objPanel_Empleado As PanelTactil.ObjetoPanel
#End Region
    ''' <summary>
    ''' Read-only record of one EMPLEADO row, stored in each button's Valor so that the click
    ''' handler can read the caller number back.
    ''' </summary>
    Private Class Datos
        Private _nLlamador As String
        Private _nombre As String
        Private _apellido As String
        Private _imagen As String
        Private _codigo As String
        Private _tipoPuesto As String
        Private _nombrePuesto As String
        Public Sub New(llamador As String, nombre As String, apellido As String, imagen As String, codigo As String, tipo As String, nombrePuesto As String)
            _nLlamador = llamador
            _nombre = nombre
            _apellido = apellido
            _imagen = imagen
            _codigo = codigo
            _tipoPuesto = tipo
            _nombrePuesto = nombrePuesto

        End Sub
        ReadOnly Property nLlamador() As String
            Get
                Return _nLlamador
            End Get
        End Property
        ReadOnly Property nombre() As String
            Get
                Return _nombre
            End Get
        End Property
        ReadOnly Property apellido() As String
            Get
                Return _apellido
            End Get
        End Property
        ReadOnly Property imagen() As String
            Get
                Return _imagen
            End Get
        End Property
        ReadOnly Property codigo() As String
            Get
                Return _codigo
            End Get
        End Property
        ReadOnly Property tipoPuesto() As String
            Get
                Return _tipoPuesto
            End Get
        End Property
        ReadOnly Property nombrePuesto() As String
            Get
                Return _nombrePuesto
            End Get
        End Property
    End Class
    Public Property Valor() As Long
        Get
            Return IDTouch
        End Get
        Set(value As Long)
            IDTouch = value
        End Set
    End Property

    ''' <summary>
    ''' The order matters: lanzarPrincipal creates the controls that translation and the inner-row
    ''' setting then change, and reducido limits the employee panel to one inner row.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDbConnection, ByVal disco As String, ByVal proc As String, posicion As Point, tamaño As Size, ByVal redimensiona As Redimensionar, ByVal idiomaUtilizar As String, reducido As Boolean)
        discoEmpresas = disco
        Me.proc = proc
        conex = conexion
        objRedimensionar = redimensiona
        idioma = idiomaUtilizar
        lanzarPrincipal(tamaño, posicion)
        TraducirFormulario()
        If reducido = True Then
            panelEmpleados.NumFilasPanelInterno = 1
        End If
    End Sub
    Public Sub lanzarPrincipal(tamaño As Size, posicion As Point)
        InitializeComponent()

        ' Colorear is keyed by the assembly name joined to the form's full type name, so the
        ' colours it applies are specific to this form.
        objColores = New Utilidades.Colorear(conex, Me.discoEmpresas, Me.proc, System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        objColores.ColorearFormulario(Me)
        With objRedimensionar
            ' Scales the form from its designer size to the requested size before it is moved to
            ' the requested point.
            .CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, False)
        End With
        Me.Top = posicion.Y
        Me.Left = posicion.X
    End Sub
    Private Sub TraducirFormulario()
        ' A language code of "0" skips translation and leaves the designer texts in place.
        If idioma <> "0" Then
            objIdiomas = New Utilidades.Idiomas
            objIdiomas.TraducirFormulario(conex, Me)
        End If
    End Sub

    Private Sub btnCancelar_Click(sender As System.Object, e As System.EventArgs)
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmEmpleados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        con = New ConexionBD(conex)

        ' Only the first row flagged we = True is read. A null too counts as enabled, and when no
        ' such row exists the default True stands.
        Dim dr As DataTableReader = con.ConsultaBD_DataTableReader("select * from COLORES where we = True")
        If dr.Read Then
            colorListaActivado = IIf(IsDBNull(dr.Item("too")) = True, True, dr.Item("too"))
        End If
        panelEmpleados.ColorActivado = colorListaActivado
        ConsultaEmpleados()
    End Sub
    Private Sub ConsultaEmpleados()
        Dim i As Integer = 0
        Dim lista As New List(Of Object)
        ' Rows are sorted by first surname, which sets both the button order and the position in
        ' the fallback colour cycle.
        Dim dr As DataTableReader = con.ConsultaBD_DataTableReader("SELECT * from EMPLEADO order by apellido1 ASC")
        While dr.Read
            objPanel_Empleado = New ObjetoPanel
            If IsDBNull(dr.Item("imagen")) = False Then
                If dr.Item("imagen").ToString.Length > 0 Then
                    ' When the file is missing, the button is left without an image.
                    If File.Exists(Application.StartupPath & "/Imagenes/" & dr.Item("imagen")) Then
                        objPanel_Empleado.ImagenPictureBox = Image.FromFile(Application.StartupPath & "/Imagenes/" & dr.Item("imagen"))
                    End If
                End If
            End If
            If dr.Item("color").ToString.Length > 0 Then
                ' The stored integer is read as ARGB with alpha forced to 255, so a saved colour
                ' always shows opaque.
                objPanel_Empleado.ColorBoton = Color.FromArgb(255, Color.FromArgb(CInt(dr.Item("color"))))
            Else
                ' i counts every row, including rows with their own colour, so the fallback
                ' depends on row position: the sixth row gives 5 Mod 4 = 1 and takes
                ' ObtenercolorZoom3.
                Dim modulo As Integer = i Mod 4
                objPanel_Empleado.ColorBoton = ObtenerColorModulo(modulo)
            End If

            objPanel_Empleado.AlineacionTextoLabel = ContentAlignment.MiddleCenter
            objPanel_Empleado.ColorLetraLabel = Label10.ForeColor
            objPanel_Empleado.ModoTamañoImagenPictureBox = PictureBoxSizeMode.Zoom
            objPanel_Empleado.FuenteTextoBoton = New Font("Microsoft Sans Serif", 20.0F, FontStyle.Regular)
            objPanel_Empleado.TextoLabel = dr.Item("nombre") & " " & dr.Item("apellido1")
            objPanel_Empleado.Anchor = AnchorStyles.Left Or AnchorStyles.Right
            ' ToString turns DBNull fields into empty strings, so Datos holds empty text rather
            ' than DBNull for missing values.
            Dim c = New Datos(dr.Item("n_llamador").ToString, dr.Item("nombre").ToString, dr.Item("apellido1").ToString, dr.Item("imagen").ToString, dr.Item("codigo").ToString, dr.Item("tipo_puesto").ToString, dr.Item("nombre_puesto").ToString)
            objPanel_Empleado.Valor = c


            ' All buttons share one handler, which tells them apart by the Datos stored in the
            ' clicked panel's Valor.
            AddHandler objPanel_Empleado.ClickBoton, AddressOf objPanelLista_ClickBoton
            lista.Add(objPanel_Empleado)
            i += 1
        End While
        panelEmpleados.MostrarLista(lista)
    End Sub

    ''' <summary>
    ''' Maps 0 through 3 to the four zoom colours in reverse order; any other value returns the
    ''' default, empty Color.
    ''' </summary>
    Private Function ObtenerColorModulo(ByVal modulo As Object) As System.Drawing.Color
        Select Case modulo
            Case 0 : Return objColores.ObtenercolorZoom4
            Case 1 : Return objColores.ObtenercolorZoom3
            Case 2 : Return objColores.ObtenercolorZoom2
            Case 3 : Return objColores.ObtenercolorZoom1
        End Select

    End Function
    Private Sub objPanelLista_ClickBoton(ByVal sender As System.Object, ByVal objPanel As PanelTactil.ObjetoPanel)
        Dim nuevoPanel As ObjetoPanel
        nuevoPanel = New ObjetoPanel
        nuevoPanel = objPanel
        ' Valor holds the Datos object attached in ConsultaEmpleados.
        Dim dat As Datos = nuevoPanel.Valor
        ' Valor is Long, so the caller number string is converted implicitly; an empty or
        ' non-numeric value leaves the dialog open.
        If Not IsNumeric(dat.nLlamador) Then Return
        Valor = dat.nLlamador
        ' Setting DialogResult before Close lets the code that opened the dialog see OK.
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click_1(sender As Object, e As EventArgs)
        ' Closes with Cancel, which leaves Valor unchanged.
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PanelTactil1_ColorActivadoChanged(sender As Object, e As EventArgs) Handles panelEmpleados.ColorActivadoChanged
        ' Concatenating the Boolean writes the word True or False into the SQL text.
        Dim sql As String = "update COLORES SET [too] = " & panelEmpleados.ColorActivado & " where we = True"
        con.Update_BD_Local("COLORES", sql, "", False, "", False, "", "", "", 0)
        ' The field is updated only after the write, keeping it in step with the saved flag.
        colorListaActivado = panelEmpleados.ColorActivado
    End Sub
End Class
