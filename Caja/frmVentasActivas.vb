' Shows the sales whose ID_ESTADO is 1 as touch-panel buttons and returns the one the user picks.
' The constructor builds, colours, resizes and places the form, then translates it. Load queries
' the sales and hands the buttons to panelVentasActivas. A button click stores the sale code in
' Valor and closes the form with OK. The exception is when remote access is on and the sale's
' ticket names another terminal; then the form stays open.
Imports System.Data.OleDb
Imports App


Public Class frmVentasActivas
    Dim cColorear As Utilidades.Colorear
    Private _Valor As Long = 0
    Friend WithEvents objPanel_Venta As PanelTactil.ObjetoPanel

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size)

        ' cColorear has to exist before lanzarPrincipal runs, because lanzarPrincipal uses it to
        ' colour the controls. Its last argument joins the assembly name with the form's type
        ' name.
        cColorear = New Utilidades.Colorear(SalesGlobals.DbConnection, SalesGlobals.UserCode, SalesGlobals.UserName, _
                                            Reflection.Assembly.GetExecutingAssembly.GetName.Name + "." + Me.GetType.ToString())
        ' Algunas tareas al principio ...
        lanzarPrincipal(tamaño, posicion)
        ' Translation runs after InitializeComponent, so the controls it works on already exist.
        cambiarIdioma()
    End Sub

    Private Sub cambiarIdioma()
        ' Traducir
        If SalesGlobals.BranchCode <> "Español" Then
            SalesGlobals.Languages = New Utilidades.Idiomas
            SalesGlobals.Languages.TraducirFormulario(SalesGlobals.DbConnection, Me)
        End If
        'FIN TRADUCCION
    End Sub


    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        Me.InitializeComponent()
        cColorear.ColorearFormulario(Me)
        ' Scales the form from its designer size to the requested size, then places it at the
        ' given point.
        SalesGlobals.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, True)
        ' Colocar Formulario
        Me.Top = posicion.Y
        Me.Left = posicion.X
    End Sub


    ''' <summary>
    ''' Holds the sale code picked by the user, and stays 0 until a button is clicked.
    ''' </summary>
    Public Property Valor() As Long
        Get
            Return _Valor
        End Get
        Set(ByVal value As Long)
            _Valor = value
        End Set
    End Property


    Private Sub cmd_Salir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Salir.Click
        ' A Cancel result tells the caller that nothing was picked.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


#Region "Procedimiento de Carga"

    ' Solo si no hay que precargar Datos!!!
    Private Sub frmVentasActivas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The panels are built on Load, after the constructor has already sized the form.
        CargarPanelVentasActivas()
    End Sub

#End Region

#Region " Panel Ventas Activas"
    ' Carga el panel  con las ventas activas
    Private Sub CargarPanelVentasActivas()
        Dim contador As Integer
        contador = 1
        Dim VectorElementosMostrar As New List(Of Object)
        Dim indiceColor As Integer

        Dim strSQL As String
        strSQL = "Select CODIGO_VENTA, IDENTIFICADOR_NOMBRE_CLIENTE, " &
                      "OPERADOR_1, OPERADOR_2, OPERADOR_3 From Venta Where ID_ESTADO = 1"

        ' With remote access, the list is narrowed to ID_TIENDA equal to
        ' SalesGlobals.LastDocumentCode. The click handler compares the ticket's terminal against
        ' the same value.
        If SalesGlobals.HasRemoteAccess Then
          strSQL = strSQL & " AND ID_TIENDA = " & SalesGlobals.LastDocumentCode
        End If

        ' Ascending sale codes fix the button order, and so the colour index each sale receives.
        strSQL = strSQL & " ORDER BY CODIGO_VENTA ASC"
        Dim ventas As OleDbDataReader
        ventas = SalesGlobals.Database.ConsultaBD(strSQL)
        Dim cColor As Color
        Dim textoMostrar As String
        Dim idVenta As Long
        While ventas.Read
            ' contador starts at 1, so colours run through indexes 1 to 19 and then 0; the 20th sale
            ' gets index 0.
            indiceColor = contador Mod 20

            cColor = SalesGlobals.GetStatusColor(indiceColor)
            textoMostrar = ventas.Item("CODIGO_VENTA") & " " & ventas.Item("IDENTIFICADOR_NOMBRE_CLIENTE") & " " & ventas.Item("OPERADOR_1") & vbLf & ventas.Item("OPERADOR_2")
            idVenta = 0
            ' Si se ha cobrado , panel especial
            If SalesGlobals.Sale.VentaYaCerrada(SalesGlobals.Database, CLng(ventas.Item("CODIGO_VENTA")), idVenta) Then
                textoMostrar = "[COBRADA]" & textoMostrar
            End If

            ' Each panel carries its sale code as its value, which the click handler copies into
            ' Valor. objPanel_Venta only keeps the latest panel, so every panel's clicks are wired
            ' through AddHandler.
            objPanel_Venta = SalesGlobals.BuildPanelObject(ventas.Item("CODIGO_VENTA"), textoMostrar, "", SalesGlobals.LabelFontColor, SalesGlobals.ButtonFontColor, cColor, SalesGlobals.ButtonFontColor, "", False)
            AddHandler objPanel_Venta.ClickBoton, AddressOf objPanelVentas_ClickBoton
            VectorElementosMostrar.Add(objPanel_Venta)

            contador = contador + 1
        End While

        ventas.Close()
        ' All panels are shown at once, after the reader has been closed.
        panelVentasActivas.MostrarLista(VectorElementosMostrar)
    End Sub

    ' El panel ha sido trabajado proceder a ver que accion debe realizar
    Private Sub objPanelVentas_ClickBoton(ByVal sender As Object, ByVal objPanel As PanelTactil.ObjetoPanel)
        Dim cerrarPanel As Boolean
        cerrarPanel = True
        ' Valor is set before the terminal check, so after a blocked pick it keeps that code while
        ' the form stays open; callers should read it only after an OK result.
        ' CARGAR VENTA
        Me.Valor = objPanel.Valor
        'NO Ticket cerrado , no se puede reactivar la venta
        If SalesGlobals.HasRemoteAccess Then
            Dim terActivo As String
            terActivo = ""
            ' Only an existing ticket row can block the pick. With no ticket, or a ticket on this
            ' terminal, the form closes with OK.
            If TieneVentaActiva(terActivo, Me.Valor) Then ' tiene alguna venta que cargar?
                If terActivo <> SalesGlobals.LastDocumentCode Then
                    cerrarPanel = False
                    MsgBox("No se puede activar esta venta. Ticket TPV en uso.", MsgBoxStyle.Critical, "Error de Carga")
                End If
            End If
        End If


        If cerrarPanel Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub


#End Region
    ''' <summary>
    ''' Reads the Ticket rows for the sale, using only the first one. It returns True if a row
    ''' exists and puts that row's TPV_Terminal into terActivo, turning DBNull into an empty string.
    ''' </summary>
    Public Function TieneVentaActiva(ByRef terActivo As String, ByVal numventa As String) As Boolean
        TieneVentaActiva = False
        terActivo = ""
        Dim cNumVenta As String
        Dim dr As OleDbDataReader
        cNumVenta = "Select * From Ticket Where codigo_venta = " & numventa
        dr = SalesGlobals.Database.ConsultaBD(cNumVenta)
        If dr.Read Then
            TieneVentaActiva = True
            terActivo = IIf(IsDBNull(dr("TPV_Terminal")), "", dr("TPV_Terminal"))
        End If
        dr.Close()

    End Function

End Class
