' Warning dialog that shows a product name, its quantity and a second quantity, then reports the
' user's choice through DialogResult. Cancel or Escape returns No. For types 1 to 3, accepting or
' pressing Enter reveals an employee panel instead of closing, and clicking an employee stores its
' key in codempleado and returns OK. Other types return Yes straight away. _Tipo is set in the
' constructor and read later in Load and on accept.
Option Compare Text

Imports Utilidades
Imports AppShared

Public Class frmAviso
    Dim _Tipo As Integer
    Public codempleado As Long = 0
    Friend WithEvents objPanel_Empleado As New PanelTactil.ObjetoPanel

    ''' <summary>
    ''' The form is coloured, then rescaled from its designer size to tamaño, then placed at
    ''' posicion in screen coordinates.
    ''' </summary>
    Public Sub New(tipo As Integer, titulo As String, nomproducto As String, cantidad As Double, cantidadCI As Double, posicion As Point, tamaño As Size)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.lblTitulo.Text = titulo
        lblNombre.Text = nomproducto
        text_Unidades.Text = cantidad
        txt_UdCI.Text = CStr(cantidadCI)
        ColorSettings = New Colorear(MainConnection, CurrentCode, CurrentCategory, _
                                System.Reflection.Assembly.GetExecutingAssembly.GetName.Name & "." & Me.GetType.ToString)
        ColorSettings.ColorearFormulario(Me)
        ResizeSettings.CambiarTamaño(Me, Me.Width, Me.Height, _
                                     tamaño.Width, _
                                     tamaño.Height, _
                                     True)
        ' UTILIZAR PARA ESCALAR
        Me.Top = posicion.Y
        Me.Left = posicion.X

        _Tipo = tipo

    End Sub

    ''' <summary>
    ''' Load attaches this handler to the form with KeyPreview on, so Enter and Escape work
    ''' whichever control has focus. SuppressKeyPress stops those two keys from reaching that
    ''' control, while every other key passes through.
    ''' </summary>
    Private Sub txt_Unidades_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        e.SuppressKeyPress = True
        Select Case e.KeyValue
            Case Keys.Enter
                cmdAceptar_Click(Me.cmdAceptar, New System.EventArgs)
            Case Keys.Escape
                cmdCancelar_Click(Me.cmdCancelar, New System.EventArgs)
            Case Else
                e.SuppressKeyPress = False
        End Select

    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        ' The panel is moved to the form's top-left corner, and the dialog stays open until an
        ' employee is picked or Cancel is pressed.
        If _Tipo = 3 Or _Tipo = 2 Or _Tipo = 1 Then
            Me.frEmpleado.Top = 0
            Me.frEmpleado.Left = 0
            Me.frEmpleado.Visible = True
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Yes
            Me.Close()
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub frmAviso_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        AddHandler Me.KeyDown, AddressOf txt_Unidades_KeyDown
        CargarEmpleados()
        ' The second quantity field starts hidden unless the designer shows it; either block below
        ' is enough to make it visible.
        If _Tipo = 3 Or _Tipo = 1 Then
            Me.Label1.Visible = True
            Me.txt_UdCI.Visible = True
        End If
        If ActiveKey = g_Acceso.Camarero Or ActiveKey = g_Acceso.Administrador _
            Or ActiveKey.Contains("ACCESO_03") Or ActiveKey.Contains("ACCESO_04") _
            Or ActiveKey.Contains("ACCESO_05") Or ActiveKey.Contains("ACCESO_06") _
            Or ActiveKey.Contains("ACCESO_07") Or ActiveKey.Contains("ACCESO_08") _
            Or ActiveKey.Contains("ACCESO_09") Or ActiveKey.Contains("ACCESO_10") Then
            Me.Label1.Visible = True
            Me.txt_UdCI.Visible = True
        End If
    End Sub

    Private Sub CargarEmpleados()
        ' Each pending item routes its click to panelEmpleados_ClickBoton, and it shows its image
        ' only when IsActive is true.
        For Each obj As PanelTactil.ObjetoPanel In PendingItems
            obj.MostrarImagen = If(IsActive, True, False)
            AddHandler obj.ClickBoton, AddressOf panelEmpleados_ClickBoton
        Next

        panelEmpleados.MostrarLista(PendingItems)
    End Sub

    Private Sub panelEmpleados_ClickBoton(ByVal sender As Object, ByVal cf As PanelTactil.ObjetoPanel)
        Dim Empleado As New PanelTactil.ObjetoPanel
        Empleado = cf
        ' Valor must hold a RecordInfo, and its Key becomes codempleado, which the caller reads
        ' after an OK result.
        Dim Reg As AppState.RecordInfo = CType(Empleado.Valor, AppState.RecordInfo)
        codempleado = Reg.Key
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
