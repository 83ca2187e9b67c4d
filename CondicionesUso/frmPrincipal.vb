' A main window that builds its controls in code, then applies colours, scaling and translation
' stored in an OLE DB database. The parameterless constructor first reads disk and processor names
' from Garratec.mdb, then asks the user for a database file and reads the language from its
' UltimaConexion table. The other constructor takes the connection, names, sizing object and
' language from its caller. Both need a connection before ConexionBD, Colorear and obtenerNombreBD
' are used, and both end in lanzarPrincipal. That method creates the controls before colouring,
' sizing or translating them. The fields _width and _Height carry the last known size between the
' resize handlers.
Imports Utilidades
Imports System.Data.OleDb

Public Class frmPrincipal
    Private _conexion As ConexionBD
    Private _conector As OleDbConnection
    Private _conectorInformes As OleDbConnection
    Private _Redimensionar As Redimensionar
    Private _Colorear As Colorear
    Private _VariablesIniciales As New VariablesIniciales
    Private _nombreDisco As String
    Private _nombreProcesador As String
    ''' <summary>
    ''' Together with _Height, this holds the size the form had after the last scaling step, and it
    ''' is the source size for the next CambiarTamaño call.
    ''' </summary>
    Private _width As Double
    Private _Height As Double
    Private _parametros As String
    Private _idioma As String
    Private _nombreBD As String
    ''' <summary>
    ''' This is only created when the language is not "es".
    ''' </summary>
    Private IdiomaDTS As Idiomas
    Private _colorBorde As Color
    Private _colorLetra As Color

    ''' <summary>
    ''' Takes the connection, names, sizing object and language from the caller, so no file dialog
    ''' is shown and UltimaConexion is not read.
    ''' </summary>
    Public Sub New(ByVal conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idiomaTrad As String)

        _conector = conexion
        _conexion = New ConexionBD(_conector)
        _nombreDisco = disco
        _nombreProcesador = proc
        ' The key is the assembly name, an underscore and the full type name. For an assembly "A"
        ' and a type "N.frmPrincipal" it is "A_N.frmPrincipal".
        _Colorear = New Colorear(_conector, _nombreDisco, _nombreProcesador, System.Reflection.Assembly.GetExecutingAssembly.GetName().Name & "_" & Me.GetType.ToString)
        _Redimensionar = tamaño
        _idioma = idiomaTrad
        ' The two names are joined with no separator, so "D1" and "P2" give "D1P2".
        _parametros = _nombreDisco & _nombreProcesador
        AbroConexionInformes()
        _nombreBD = obtenerNombreBD()
        lanzarPrincipal()
    End Sub

    Public Sub New()
        ' Disk and processor are read first because Redimensionar and Colorear below take them. If
        ' the dialog in AbrirBD is cancelled, _conector stays Nothing and the form is not built.
        Call ObtenerDisco_Procesador(_nombreDisco, _nombreProcesador)
        Call AbrirBD()
        ' Throwing here stops construction, so a caller never receives a form without a
        ' connection.
        If _conector Is Nothing Then Throw New OperationCanceledException()
        _conexion = New ConexionBD(_conector)
        _Redimensionar = New Redimensionar(_conector, _nombreDisco, _nombreProcesador)
        _Colorear = New Colorear(_conector, _nombreDisco, _nombreProcesador, System.Reflection.Assembly.GetExecutingAssembly.GetName().Name & "_" & Me.GetType.ToString)
        _parametros = _nombreDisco & _nombreProcesador
        AbroConexionInformes()
        _nombreBD = obtenerNombreBD()
        _idioma = "es"
        Dim id As OleDb.OleDbDataReader
        id = _conexion.ConsultaBD("SELECT Idioma FROM UltimaConexion")
        If id.Read Then
            ' IIf evaluates both branches, but only a DBNull value falls back to "es". When there
            ' is no row, the earlier default stays.
            _idioma = IIf(IsDBNull(id("Idioma")), "es", id("Idioma"))
        End If
        lanzarPrincipal()
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Me.Close()
    End Sub

    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This replaces the ConexionBD built in the constructor with a new one on the same
        ' _conector.
        _conexion = New ConexionBD(_conector)
    End Sub

    Sub lanzarPrincipal()

        ' The controls must exist before the colouring, sizing and translation calls that follow
        ' operate on them.
        DefinirEstructuraFormulario()

        'Color
        _Colorear.ColorearFormulario(Me)

        'Tamaños
        _Redimensionar.ObtenerDimensiones(_width, _Height)
        ' Scales from the form's current size to the dimensions just obtained. The fields are then
        ' reset to the size actually reached, so the resize handlers start from it.
        _Redimensionar.CambiarTamaño(Me, Me.Width, Me.Height, _width, _Height)
        _width = Me.Width
        _Height = Me.Height

        'Establecimiento de colores de escritura
        TraducirFormulario()
        ' Both colours are read after colouring and translation, so they hold the values in effect
        ' at that point.
        _colorLetra = _Colorear.Obtenercolorletra
        _colorBorde = cmd_Salir.FlatAppearance.BorderColor
    End Sub

    Private Sub TraducirFormulario()
        'Traduccion del formulario
        If _idioma <> "es" Then
            IdiomaDTS = New Idiomas
            IdiomaDTS.TraducirFormulario(_conector, Me)
        End If
    End Sub

    Public Sub AbroConexionInformes()
        Dim stringConexion As String
        stringConexion = "Provider=Microsoft.ACE.OLEDB.12.0;Persist Security Info=False; Data Source=Garratec.mdb;"
        ' The connection is only created here, not opened. Garratec.mdb is a relative path.
        _conectorInformes = New OleDbConnection(stringConexion)
    End Sub

    ''' <summary>
    ''' _conector is only assigned when the dialog returns OK and the path is longer than 3
    ''' characters, so a bare root such as "C:\" is not used. An error from Open is ignored, which
    ''' leaves _conector set but not open.
    ''' </summary>
    Private Sub AbrirBD()
        Dim vOpenFileDialog As OpenFileDialog = New OpenFileDialog()
        Dim vFilePath As String
        vOpenFileDialog.Title = ver(27)
        vOpenFileDialog.InitialDirectory = "C:\Garratec\BD\"
        vOpenFileDialog.Filter = ver(28)
        vOpenFileDialog.FilterIndex = 1
        vOpenFileDialog.RestoreDirectory = True
        If vOpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                vFilePath = vOpenFileDialog.FileName
                If vFilePath.Length > 3 Then
                    Dim strConexion As String
                    ' The connection string is the text from ver(29) with the chosen path
                    ' appended.
                    strConexion = ver(29) & vFilePath
                    _conector = New OleDb.OleDbConnection(strConexion)
                    Try
                        _conector.Open()
                    Catch ex As Exception
                    End Try
                End If
            Catch Ex As Exception
                ' Errors other than a failed Open are shown as ver(30) followed by the exception
                ' message.
                MessageBox.Show(ver(30) & Ex.Message)
            End Try
        End If
    End Sub

    Public Function obtenerNombreBD() As String
        Dim bd As String = ""
        ' Keeps the text after the first ver(32) in the file name, or the whole name when it does
        ' not contain it. The limit of 2 keeps any later occurrences inside that part.
        bd = Split(System.IO.Path.GetFileName(_conector.DataSource), ver(32), 2).Last

        ' When the lower-cased connection string contains ver(33) or ver(34), the name taken from
        ' the file path is replaced by the connection's Database property.
        If LCase(_conexion._conexion.ConnectionString).Contains(ver(33)) Or LCase(_conexion._conexion.ConnectionString).Contains(ver(34)) Then
            bd = _conector.Database
        End If

        ' The result is upper-cased in both cases.
        Return UCase(bd)
    End Function

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub DefinirEstructuraFormulario()
        ' The resources are looked up under CtlPrincipal's type, so ApplyResources takes sizes,
        ' texts and positions from that type's resource file.
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CtlPrincipal))
        Me.frHijo = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.fr_SeparacionH1 = New System.Windows.Forms.Panel()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.fr_botones = New System.Windows.Forms.Panel()
        Me.cmd_Salir = New System.Windows.Forms.Button()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.frHijo.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fr_botones.SuspendLayout()
        Me.fr_cabecera.SuspendLayout()
        ' Layout is suspended on every container, so properties can be set without repeated
        ' layout. Each container is resumed at the end.
        Me.SuspendLayout()
        '
        'frHijo
        '
        Me.frHijo.BackColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(108, Byte), Integer))
        ' The order of Controls.Add sets the z-order, and docking follows that order. Reordering
        ' these calls can change how the panels are laid out.
        Me.frHijo.Controls.Add(Me.Panel2)
        Me.frHijo.Controls.Add(Me.fr_SeparacionH1)
        resources.ApplyResources(Me.frHijo, "frHijo")
        Me.frHijo.Name = "frHijo"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label28)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        ' Set after ApplyResources, so this colour overrides any colour from the resources.
        Me.Label32.ForeColor = System.Drawing.Color.DarkRed
        Me.Label32.Name = "Label32"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'fr_SeparacionH1
        '
        Me.fr_SeparacionH1.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.fr_SeparacionH1, "fr_SeparacionH1")
        Me.fr_SeparacionH1.Name = "fr_SeparacionH1"
        '
        'lblTitulo
        '
        resources.ApplyResources(Me.lblTitulo, "lblTitulo")
        ' Set after ApplyResources, so this colour overrides any colour from the resources.
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.Name = "lblTitulo"
        '
        'Bandera
        '
        resources.ApplyResources(Me.Bandera, "Bandera")
        Me.Bandera.Name = "Bandera"
        Me.Bandera.TabStop = False
        '
        'fr_botones
        '
        Me.fr_botones.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.fr_botones.Controls.Add(Me.cmd_Salir)
        resources.ApplyResources(Me.fr_botones, "fr_botones")
        Me.fr_botones.Name = "fr_botones"
        '
        'cmd_Salir
        '
        Me.cmd_Salir.BackColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(173, Byte), Integer))
        resources.ApplyResources(Me.cmd_Salir, "cmd_Salir")
        Me.cmd_Salir.Name = "cmd_Salir"
        ' With visual styles off, the BackColor set above is painted on the button.
        Me.cmd_Salir.UseVisualStyleBackColor = False
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.ImagenTitulo, "ImagenTitulo")
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.UseVisualStyleBackColor = True
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.fr_botones)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        ' fr_cabecera is the only control added to the form directly. Everything else is nested in
        ' it, or in frHijo and Panel2 inside it.
        Me.fr_cabecera.Controls.Add(Me.frHijo)
        resources.ApplyResources(Me.fr_cabecera, "fr_cabecera")
        Me.fr_cabecera.Name = "fr_cabecera"
        '
        'frmPrincipal
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.fr_cabecera)
        Me.Name = "frmPrincipal"
        Me.frHijo.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        ' EndInit pairs with the BeginInit on the PictureBox above.
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fr_botones.ResumeLayout(False)
        Me.fr_cabecera.ResumeLayout(False)
        ' Only fr_cabecera gets an explicit layout pass after resuming.
        Me.fr_cabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' The size before the drag starts becomes the source size for ResizeEnd.
    ''' </summary>
    Private Sub frmPrincipal_ResizeBegin(sender As Object, e As EventArgs) Handles MyBase.ResizeBegin
        _width = Me.Width
        _Height = Me.Height
    End Sub

    Private Sub frmPrincipal_ResizeEnd(sender As Object, e As EventArgs) Handles MyBase.ResizeEnd
        Dim ancho As Double = Me.Width
        Dim alto As Double = Me.Height
        ' The form is put back to its old size, so it is at the source size when CambiarTamaño is
        ' called. For example, dragging from 800x600 to 1000x750 calls CambiarTamaño(Me, 800, 600,
        ' 1000, 750).
        Me.Width = _width
        Me.Height = _Height

        _Redimensionar.CambiarTamaño(Me, _width, _Height, ancho, alto)
        ' Whatever size results is stored as the source for the next resize.
        _width = Me.Width
        _Height = Me.Height
    End Sub

    Private Sub frmPrincipal_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Maximizing does not raise ResizeBegin or ResizeEnd, so it is handled here. The source
        ' size is the one stored by the last ResizeEnd or by lanzarPrincipal.
        If Me.WindowState = FormWindowState.Maximized Then
            Dim ancho As Double = Me.Width
            Dim alto As Double = Me.Height
            Me.Width = _width
            Me.Height = _Height

            _Redimensionar.CambiarTamaño(Me, _width, _Height, ancho, alto)
            _width = Me.Width
            _Height = Me.Height
        End If
    End Sub

    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        ' Both outputs are cleared first, so they stay empty when the query returns no row.
        disco = ""
        procesador = ""
        Dim stringConexion As String
        stringConexion = "Provider=Microsoft.ACE.OLEDB.12.0;Persist Security Info=False; Data Source=Garratec.mdb;"
        Dim conector As OleDbConnection
        ' This is a separate connection to Garratec.mdb, opened and closed within this method.
        conector = New OleDbConnection(stringConexion)
        ' If Garratec.mdb cannot be opened, the exception leaves the constructor.
        conector.Open()
        Dim _conectorGarratec As ConexionBD
        _conectorGarratec = New ConexionBD(conector)
        ' The disk row is selected by the text from ver(35).
        Dim _reader As OleDb.OleDbDataReader = _conectorGarratec.ConsultaBD("SELECT conexion FROM discos WHERE disco = '" & ver(35) & "'")
        If _reader.Read Then
            ' The disk name comes from the conexion column of the matching row.
            disco = _reader("conexion")
            procesador = _reader("procesador")
        End If
        conector.Close()
    End Sub

End Class
