' Restores an application database from a user-chosen zip archive, after checking the password of
' the director or of a chosen employee. The constructor reads machine identifiers from
' Informes.accdb, opens the program's database, builds and scales the form, and applies the stored
' language. Load reads the director password and the active employees into touch buttons, then
' closes the connection. Two clicks on Aceptar drive the flow: the first shows the password frame,
' and the second compares the typed text with txtClave.Tag and runs the restore. The restore keeps
' a copy of the live file, extracts the zip, and copies the kept file back when a step fails.
Imports System.IO
Imports System.Data.OleDb
Imports System.Security.Cryptography.X509Certificates
Imports System.IO.Directory
Imports Ionic.Zip

Public Class frm_Principal
    ''' <summary>
    ''' Opened by program type in the constructor; its connection is closed and disposed in Load,
    ''' before any restore runs.
    ''' </summary>
    Private bd  As Utilidades.ConexionBD
    ''' <summary>
    ''' Path of the live database file, captured from the connection in Load so it is still known
    ''' after the connection is disposed.
    ''' </summary>
    Private pathConexionBD As String

    ''' <summary>
    ''' The order of steps matters: con must be assigned before lanzarPrincipal, because
    ''' Redimensionar and Colorear are built from it, and CargarIdiomaSeleccionado also queries it,
    ''' so both run before Load closes the connection.
    ''' </summary>
    Public Sub New()

        Me.tipo_programa = Application.ProductName
        Me.ObtenerDisco_Procesador(disco_num, procesador)
        ' The terminal id is the disk string followed by the processor string, both read from
        ' Informes.accdb; it is empty when that table has no rows.
        Me.Idterminal = Me.disco_num + Me.procesador
        bd = Utilidades.ConexionBD.AbrirConexionXTipoPrograma(Me.tipo_programa)
        con = bd._conexion
        lanzarPrincipal()
        CargarIdiomaSeleccionado()
    End Sub
    Dim Idterminal As String
    Dim tipo_programa As String
    Private con As OleDbConnection
    Private conexionInformes As OleDbConnection
    Private tam As Utilidades.Redimensionar
    Private col As Utilidades.Colorear
    Private var As Utilidades.VariablesIniciales = New Utilidades.VariablesIniciales
    Private disco_num As String
    Private procesador As String
    Private anchoOrigen As Double
    Private altoOrigen As Double
    Private idioma As String
    ''' <summary>
    ''' Drives the two-step Aceptar flow: empty before the first click, then "CONFIRMAR_USUARIO" for
    ''' every later click.
    ''' </summary>
    Private accion As String = ""
    Private traductor As Utilidades.Idiomas
    Friend WithEvents objPanel_Empleado As PanelTactil.ObjetoPanel
    ''' <summary>
    ''' Read-only holder for one employee row, carried in each touch button's Valor so the click
    ''' handler can recover the name, code and password.
    ''' </summary>
    Private Class Empleado
        Private _codigo As String
        Private _nombre As String
        Private _apellidos As String
        Private _imagen As String
        Private _color As String
        Private _codigocliente As String
        Private _contraseña As String

        Public Sub New(ByVal cod As String, ByVal nombre As String, ByVal apellidos As String, ByVal imagen As String, _
            ByVal color As String, ByVal codigocliente As String, ByVal contraseña As String)
            Me._codigo = cod
            Me._nombre = nombre
            Me._apellidos = apellidos
            Me._imagen = imagen
            Me._color = color
            Me._codigocliente = codigocliente
            Me._contraseña = contraseña
        End Sub

        Public ReadOnly Property codigo() As String
            Get
                Return Me._codigo
            End Get
        End Property

        Public ReadOnly Property nombre() As String
            Get
                Return Me._nombre
            End Get
        End Property

        Public ReadOnly Property apellidos() As String
            Get
                Return Me._apellidos
            End Get
        End Property

        Public ReadOnly Property imagen() As String
            Get
                Return Me._imagen
            End Get
        End Property

        Public ReadOnly Property color() As String
            Get
                Return Me._color
            End Get
        End Property

        Public ReadOnly Property codigoCliente() As String
            Get
                Return Me._codigocliente
            End Get
        End Property

        Public ReadOnly Property contraseña() As String
            Get
                Return Me._contraseña
            End Get
        End Property

    End Class

    Private Sub cmd_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub frm_Principal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The password, the employees and the data source path are read while the connection is still open. All
        ' handles are then closed so the database file is not held during the restore.
        Me.cargarPwdDirector()
        Me.CargarEmpleados()
        Me.pathConexionBD = Me.con.DataSource
        con.Close()
        con.Dispose()
        bd._conexion.Close()
        bd._conexion.Dispose()

    End Sub

    ''' <summary>
    ''' Seeds txtClave.Tag with the director password, or "" when the row is missing or null;
    ''' choosing an employee later replaces it.
    ''' </summary>
    Public Sub cargarPwdDirector()
        Dim consulta As String
        Dim rs As OleDbDataReader
        consulta = "SELECT DatoA FROM Relaciones_Fijas where indice = 'Director'"
        rs = bd.ConsultaBD(consulta)
        If rs.Read Then
            Me.txtClave.Tag = IIf(IsDBNull(rs.Item("DatoA")), "", rs.Item("DatoA"))
        Else
            Me.txtClave.Tag = ""
        End If
        rs.Close()
        Me.txtClave.Focus()
    End Sub
    Private Sub cmd_Ayuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Ayuda.Click
        ' The help file name is the title with spaces removed, in lower case; for example a title
        ' "Ab Cd" opens ayudas\abcd.html under StartupPath, and nothing happens if that file is
        ' missing.
        If File.Exists(Application.StartupPath & "\ayudas\" & LCase(Replace(Me.lblTitulo.Text, " ", "")) & ".html") Then
            System.Diagnostics.Process.Start((Application.StartupPath & "\ayudas\" & LCase(Replace(Me.lblTitulo.Text, " ", "")) & ".html"))
        End If
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' On the first click the password frame takes the place of the info frame; later clicks
        ' compare passwords.
        If Me.accion = "" Then
            Me.frPidePassword.Location = Me.frInfo.Location
            Me.frInfo.Visible = False
            Me.frPidePassword.Visible = True
            Me.accion = "CONFIRMAR_USUARIO"

        ElseIf Me.accion = "CONFIRMAR_USUARIO" Then
            ' A mismatch does nothing and leaves accion unchanged, so the user can type again and
            ' click once more; a failed restore also leaves the form open for another attempt.
            If Me.txtClave.Tag = Me.txtClave.Text Then

                'Cerramos la base de datos

                Me.con.Close()
                Me.con.Dispose()
                Me.bd._conexion.Close()
                Me.bd._conexion.Dispose()
                If Me.RestaurarCopiaSeguridad() Then
                    MsgBox("La copia de seguridad ha sido restaurada con éxito. Necesita reiniciar el programa.", MsgBoxStyle.Information, "Restaurar copia de seguridad")
                    Me.Close()
                Else
                    MsgBox("La copia de seguridad no ha podido ser restaurada compruebe que el archivo seleccionado es correcto.", MsgBoxStyle.Information, "Restaurar Copia de Seguridad")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores the chosen zip over the current database in a fixed order. First it keeps a copy
    ''' named tipo_programa &amp; "_anterior.accdb" in StartupPath, then deletes the live file, then
    ''' extracts the archive, and copies the kept file back if the expected .accdb did not appear.
    ''' Returns False when no file was picked, the file no longer exists, the kept copy cannot be
    ''' made, the archive cannot be read, or any entry fails to extract.
    ''' </summary>
    Private Function RestaurarCopiaSeguridad() As Boolean
        Dim PathFicheroZip As String
        Dim PathBD As String
        Dim RutaDestinoOrigen As String

        ' The database file must not be held open, because it is copied and deleted below.
        Me.con.Close()
        Me.con.Dispose()
        Me.bd._conexion.Close()
        Me.bd._conexion.Dispose()
        ' obtenerZip returns "" when the dialog is cancelled, which the length check below turns
        ' into False.
        PathFicheroZip = Me.obtenerZip
        PathBD = Me.pathConexionBD
        RutaDestinoOrigen = Application.StartupPath()


        If PathFicheroZip.Length > 0 Then 'Le pasamos el zip donde tenemos la base de datos y la ruta donde queremos que nos extraiga el fichero
            If File.Exists(PathFicheroZip) Then

                'Eliminamos la antigua base de datos
                Try
                    ' Any earlier kept copy is removed first, because File.Copy without the
                    ' overwrite flag throws when the target exists; if this delete fails, the copy
                    ' below fails too and the restore stops.
                    If File.Exists(RutaDestinoOrigen & "\" & Me.tipo_programa & "_anterior.accdb") Then
                        Kill(RutaDestinoOrigen & "\" & Me.tipo_programa & "_anterior.accdb")
                    End If
                Catch ex As Exception
                    MsgBox("1 Error al eliminar el archivo anterior: " & ex.ToString)

                End Try

                ' This copy must come before the File.Delete below, since it is the only copy the
                ' recovery step can fall back on. A failure here shows a message and the
                ' restore stops.
                Try
                    File.Copy(Me.pathConexionBD, RutaDestinoOrigen & "\" & Me.tipo_programa & "_anterior.accdb")
                Catch ex As Exception
                    MsgBox("2 Error al crear el archivo anterior: " & ex.ToString)
                    Return False
                End Try

                Me.con.Close()
                Me.con.Dispose()
                Me.bd._conexion.Close()
                Me.bd._conexion.Dispose()

                Try
                    ' A failed delete only shows a message; extraction then overwrites existing
                    ' files anyway.
                    File.Delete(PathBD) 'Eliminamos el archivo existente que vamos a sustituir por el zip. 
                Catch ex As Exception
                    MsgBox("3 Error al eliminar la base de datos anterior: " & ex.ToString)
                End Try


                'Realizamos la copia desde el zip
                Dim zip1 As ZipFile = Nothing
                Try
                    ' If the archive cannot be opened, the kept copy is written back over the
                    ' database path before returning False.
                    zip1 = ZipFile.Read(PathFicheroZip)
                Catch ex As Exception
                    MsgBox("4 Error al restaurar copia: " & ex.ToString)
                    Me.RecuperarCopiaAnterior(RutaDestinoOrigen)
                    Return False
                End Try

                Dim e As ZipEntry
                Try
                    ' Entries are written under StartupPath and not at pathConexionBD, so the
                    ' check below finds a restored database only when an entry lands at that same
                    ' path.
                    For Each e In zip1
                        Try ' nos extraera el fichero que este en el zip  y no extrae los subfolders que se puedan comprimir
                            e.Extract(RutaDestinoOrigen, ExtractExistingFileAction.OverwriteSilently)
                        Catch ex As Exception
                            MsgBox("4 Error al restaurar copia: " & ex.ToString)
                            ' Stopping at the first failed entry puts back the kept copy; entries
                            ' already extracted stay where they were written.
                            Me.RecuperarCopiaAnterior(RutaDestinoOrigen)
                            Return False
                        End Try
                    Next
                Finally
                    ' Runs on every exit from the loop, including the early Return False; zip1
                    ' cannot be Nothing here, because a failed Read has already returned.
                    zip1.Dispose()
                End Try
                ' Both conditions are evaluated because And does not short-circuit. The copy back
                ' runs only when the database file is absent after the extraction and the kept
                ' _anterior.accdb copy exists. True is still returned after this branch.
                If Not System.IO.File.Exists(Me.pathConexionBD) And System.IO.File.Exists(RutaDestinoOrigen & "\" & Me.tipo_programa & "_anterior.accdb") Then
                    'Intentamos recuperar la copia de seguridad
                    System.IO.File.Copy(RutaDestinoOrigen & "\" & Me.tipo_programa & "_anterior.accdb", Me.pathConexionBD)
                    ' The kept copy is deleted only on this path; otherwise it stays in
                    ' StartupPath until the next restore removes it at the start.
                    System.IO.File.Delete(RutaDestinoOrigen & "\" & Me.tipo_programa & "_anterior.accdb")
                End If

                Return True
            Else
                ' The chosen file vanished between the dialog and this check.
                Return False
            End If
        Else
            Return False
        End If


    End Function
    ''' <summary>
    ''' Copies the kept _anterior.accdb back over the live database path, overwriting because a
    ''' partly restored file may already be there; it does nothing when no kept copy exists.
    ''' </summary>
    Private Sub RecuperarCopiaAnterior(ByVal RutaDestinoOrigen As String)
        Dim rutaAnterior As String = RutaDestinoOrigen & "\" & Me.tipo_programa & "_anterior.accdb"
        If File.Exists(rutaAnterior) Then
            File.Copy(rutaAnterior, Me.pathConexionBD, True)
        End If
    End Sub

    ''' <summary>
    ''' Builds a path under solver\servidornet from the product name: "SUPERMERCADO" uses folder
    ''' SuperMercado, "TALLACOLOR" uses TallaColoresNet, and any other name such as "ABC" uses
    ''' ABCNet, always with file ABC.mdb inside.
    ''' </summary>
    Private Function ObtenerRutaBDAnterior() As String
        Dim RutaB As String = ""
        Dim tipo_programa As String = Application.ProductName & "Net"
        Select Case Application.ProductName
            Case "SUPERMERCADO"
                tipo_programa = "SuperMercado"
            Case "TALLACOLOR"
                tipo_programa = "TallaColoresNet"
            Case Else
                tipo_programa = Application.ProductName & "Net"
        End Select
        RutaB = Application.StartupPath & "\solver\servidornet\" & tipo_programa & "\" & Application.ProductName & ".mdb"
        Return RutaB
    End Function

    ''' <summary>
    ''' Returns the full path of the chosen zip, or "" when the user cancels or no name is given.
    ''' </summary>
    Public Function obtenerZip() As String
        Dim filePath As String
        Dim fd As New OpenFileDialog()

        ' Set the title.
        fd.Title = "Selecciona el archivo de restauracion"

        ' Set the initial directory.
        fd.InitialDirectory = Application.StartupPath

        ' Select only zip files.
        fd.Filter = "Zip file (*.zip)|*.zip"

        ' Select the second item in the Filter list by default.
        fd.FilterIndex = 2

        ' Restore the directory, otherwise the next time you
        ' open this dialog, it will be in the last directory
        ' that you selected.
        fd.RestoreDirectory = True

        ' Display the dialog and see if the
        ' user clicked OK or Cancel.
        Dim st As DialogResult = fd.ShowDialog()

        ' If the user clicked OK, return the selected file.
        If st = System.Windows.Forms.DialogResult.OK Then
            Try
                filePath = fd.FileName
                If filePath.Length > 0 Then
                    Return filePath
                End If
            Catch ex As Exception
                ' On an exception the method shows this message and falls through to return "".
                MessageBox.Show("No se ha podido establecer conexion. Original error: " & ex.Message)
            End Try
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Builds one touch button per employee whose baja flag is false and hands the whole list to
    ''' panelEmpleados at the end, after the reader is closed.
    ''' </summary>
    Private Sub CargarEmpleados()

        Dim sql As String
        Dim rs As OleDbDataReader
        Dim empleado As Empleado
        Dim contador As Integer = 0
        Dim listaBotonesEmpleados As List(Of Object) = New List(Of Object)
        sql = "Select codigo,nombre,apellidos,imagen,color,codigocliente,clave from empleados where baja = false"
        rs = bd.ConsultaBD(sql)
        While rs.Read
            ' A new panel is assigned to the WithEvents field for each row, which rebinds the
            ' Handles link each time, so the AddHandler below is what keeps every earlier button
            ' wired to the click handler.
            Me.objPanel_Empleado = New PanelTactil.ObjetoPanel
            If Not IsDBNull(rs.Item("imagen")) Then
                If rs.Item("imagen").ToString.Length > 0 Then
                    ' A photo is loaded only when imagen is non-null, non-empty and names an
                    ' existing file under fotos; otherwise the button has no image.
                    If File.Exists(Application.StartupPath & "\fotos\" & rs.Item("imagen")) Then
                        Me.objPanel_Empleado.ImagenPictureBox = Image.FromFile(Application.StartupPath & "\fotos\" & rs.Item("imagen"))
                    End If
                End If
            End If
            ' An empty color cycles through four defaults by position; for example the fifth
            ' employee has contador 4, 4 Mod 4 = 0, and gets ObtenercolorZoom4.
            If Not rs.Item("Color").ToString.Length > 0 Then
                Me.objPanel_Empleado.ColorBoton = Me.cargarColorDefecto(contador Mod 4)
            Else
                ' The stored integer becomes an ARGB value and the alpha is then forced to 255;
                ' for example 255 gives 0x000000FF with alpha 0, which becomes opaque blue.
                Me.objPanel_Empleado.ColorBoton = Color.FromArgb(255, Color.FromArgb(CInt(rs.Item("Color"))))
            End If
            Me.objPanel_Empleado.AlineacionTextoLabel = ContentAlignment.MiddleCenter
            Me.objPanel_Empleado.ColorLetraLabel = Me.lblTitulo.ForeColor
            Me.objPanel_Empleado.ModoTamañoImagenPictureBox = PictureBoxSizeMode.StretchImage
            Me.objPanel_Empleado.FuenteTextoBoton = New System.Drawing.Font("Verdana", 12, FontStyle.Bold)
            Me.objPanel_Empleado.TextoLabel = rs.Item("nombre") & " " & rs.Item("apellidos")
            Me.objPanel_Empleado.Anchor = AnchorStyles.Left + AnchorStyles.Right + AnchorStyles.Top + AnchorStyles.Bottom
            ' Every field goes through ToString, so a null column becomes "" in the Empleado,
            ' including the password.
            empleado = New Empleado(rs.Item("codigo").ToString, rs.Item("nombre").ToString, rs.Item("apellidos").ToString, rs.Item("imagen").ToString, _
                                    rs.Item("color").ToString, rs.Item("codigocliente").ToString, rs.Item("clave").ToString)
            Me.objPanel_Empleado.Valor = empleado
            AddHandler Me.objPanel_Empleado.ClickBoton, AddressOf objPanel_Empleado_ClickBoton
            listaBotonesEmpleados.Add(objPanel_Empleado)
            contador = contador + 1
        End While
        rs.Close()
        Me.panelEmpleados.MostrarLista(listaBotonesEmpleados)
    End Sub

    ''' <summary>
    ''' Choosing an employee shows their name, keeps their code in lblNomUsuario.Tag, and replaces
    ''' the expected password with theirs, so Aceptar then checks that employee's clave instead of
    ''' the director's.
    ''' </summary>
    Private Sub objPanel_Empleado_ClickBoton(ByVal sender As System.Object, ByVal contenedor As PanelTactil.ObjetoPanel) Handles objPanel_Empleado.ClickBoton
        Dim objPanel_Empleado As PanelTactil.ObjetoPanel = contenedor
        Dim empleado As Empleado = CType(objPanel_Empleado.Valor, Empleado)
        Me.lblNomUsuario.Text = empleado.nombre & " " & empleado.apellidos
        Me.lblNomUsuario.Tag = empleado.codigo
        Me.txtClave.Tag = IIf(IsDBNull(empleado.contraseña), "", empleado.contraseña)
    End Sub

    ''' <summary>
    ''' Maps 0–3 to the four Colorear zoom colors in reverse order; any other index returns the
    ''' default Color value, which CargarEmpleados never asks for because it passes a value Mod 4.
    ''' </summary>
    Private Function cargarColorDefecto(ByVal indice As Object) As Color
        Dim retorno As Color
        Select Case indice
            Case 0
                retorno = Me.col.ObtenercolorZoom4
            Case 1
                retorno = Me.col.ObtenercolorZoom3
            Case 2
                retorno = Me.col.ObtenercolorZoom2
            Case 3
                retorno = Me.col.ObtenercolorZoom1
            Case Else
        End Select
        Return retorno
    End Function

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' InitializeComponent runs here, so it is called from the constructor; the controls exist
    ''' before coloring, scaling and the Load event.
    ''' </summary>
    Public Sub lanzarPrincipal()

        InitializeComponent()

        Me.tam = New Utilidades.Redimensionar(Me.con, Me.disco_num, Me.procesador)
        Me.col = New Utilidades.Colorear(Me.con, Me.disco_num, Me.procesador, Reflection.Assembly.GetExecutingAssembly().GetName().Name & "-" & Me.Name)

        Me.col.ColorearFormulario(Me)
        ' The reference width and height come from Redimensionar; the form is scaled from them to
        ' its current size, and that size becomes the baseline for later resizes.
        Me.tam.ObtenerDimensiones(Me.anchoOrigen, Me.altoOrigen)

        Me.tam.CambiarTamaño(Me, Me.Width, Me.Height, Me.anchoOrigen, Me.altoOrigen, True)

        Me.anchoOrigen = Me.Width
        Me.altoOrigen = Me.Height


    End Sub

    ''' <summary>
    ''' Returns the database file name up to its first dot, in upper case; for example
    ''' "Datos.v2.accdb" gives "DATOS".
    ''' </summary>
    Public Function obtenerNombreBD() As String
        Dim nombre_bd As String
        nombre_bd = ""
        nombre_bd = (Split(Path.GetFileName(Me.con.DataSource), ".")(0))
        Return UCase(nombre_bd)
    End Function

    ''' <summary>
    ''' Reads the first row of listadostemporal in Informes.accdb next to the executable: list2 goes
    ''' to disco and list1 to procesador, and both stay "" when the table is empty.
    ''' </summary>
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        disco = ""
        procesador = ""
        Dim cadena_conexion = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\Informes.accdb"
        Dim con1 As New System.Data.OleDb.OleDbConnection(cadena_conexion)
        con1.Open()
        Try
            Dim bd1 As New Utilidades.ConexionBD(con1)
            Dim rs As OleDbDataReader
            rs = bd1.ConsultaBD("select * from listadostemporal")
            If rs.Read Then
                disco = rs.Item("list2").ToString
                procesador = rs.Item("list1").ToString
            End If
        Finally
            ' The Finally closes the separate connection even if the query throws; an exception
            ' from Open is not caught and leaves the constructor.
            con1.Close()
        End Try
    End Sub

#Region "Dimensiones del formulario"
    ''' <summary>
    ''' Records the size before a drag so ResizeEnd can scale from it.
    ''' </summary>
    Private Sub frm_Principal_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        Me.anchoOrigen = Me.Width
        Me.altoOrigen = Me.Height
    End Sub

    Private Sub frm_Principal_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Dim ancho_actual As Double
        Dim alto_actual As Double
        ancho_actual = Me.Width
        alto_actual = Me.Height

        ' The form is put back to its pre-drag size and CambiarTamaño gets both the old and the
        ' dragged size; the size it ends with becomes the new baseline.
        Me.Width = Me.anchoOrigen
        Me.Height = Me.altoOrigen

        Me.tam.CambiarTamaño(Me, Me.anchoOrigen, Me.altoOrigen, ancho_actual, alto_actual, True)


        Me.anchoOrigen = Me.Width
        Me.altoOrigen = Me.Height
    End Sub

    Private Sub frm_Principal_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        Dim ancho_actual As Double
        Dim alto_actual As Double
        ' Only maximizing is handled here; ordinary drags go through ResizeBegin and ResizeEnd
        ' instead.
        If Me.WindowState = FormWindowState.Maximized Then
            ancho_actual = Me.Width
            alto_actual = Me.Height
            Me.Width = Me.anchoOrigen
            Me.Height = Me.altoOrigen
            Me.tam.CambiarTamaño(Me, Me.anchoOrigen, Me.altoOrigen, ancho_actual, alto_actual, True)
            Me.anchoOrigen = Me.Width
            Me.altoOrigen = Me.Height
        End If
    End Sub


#End Region


#Region "Crear Idioma"

    ''' <summary>
    ''' Uses the still-open con, so it must run before Load closes it. The language defaults to
    ''' Castellano when the options row is missing or null, and the form is translated only for any
    ''' other value.
    ''' </summary>
    Private Sub CargarIdiomaSeleccionado()
        Dim bd As Utilidades.ConexionBD = New Utilidades.ConexionBD(Me.con)
        Me.idioma = "Castellano"
        Dim rs As OleDbDataReader
        rs = bd.ConsultaBD("Select idioma from opciones")
        If rs.Read Then
            Me.idioma = IIf(IsDBNull(rs.Item("idioma")), "Castellano", rs.Item("idioma"))
        End If
        rs.Close()

        If Me.idioma <> "Castellano" Then
            Me.traductor = New Utilidades.Idiomas
            Me.traductor.TraducirFormulario(Me.con, Me)
        End If

    End Sub
#End Region

End Class
