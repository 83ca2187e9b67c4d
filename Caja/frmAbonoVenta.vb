' Sets up a sales payment form: the constructor builds a colorizer first, then lays out, colors,
' resizes and places the form at the caller's point, translates its captions, and stores the
' employee passed in.
Imports System.Data.OleDb
Imports App.NumericConstants

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAbonoVenta
    Inherits System.Windows.Forms.Form

    Dim _colorizer As Utilidades.Colorear
    Dim _employee As App.SalesGlobals.EmployeeEntry

    'Requerido por el Diseñador de Windows Forms
    Private _components As System.ComponentModel.IContainer

    Public obj_Venta As Venta
    Dim _customerCode As Long

    Public Sub New(ByVal posicion As Point, ByVal tamaño As Size, ByVal _empleado As Object)
        ' Must run before lanzarPrincipal, which uses _colorizer; the last argument joins the
        ' assembly name, string-table entry 6608 and the form's type name.
        _colorizer = New Utilidades.Colorear(App.SalesGlobals.DbConnection, App.SalesGlobals.UserCode, App.SalesGlobals.UserName, System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & App.StringTable.GetString(6608) & Me.GetType().ToString)
        lanzarPrincipal(tamaño, posicion)
        TranslateForm()
        ' The Object argument is converted to EmployeeEntry when assigned.
        _employee = _empleado
    End Sub

    Private Sub TranslateForm()
        ' Translation is skipped when the branch code equals string-table entry 183.
        If App.SalesGlobals.BranchCode <> App.StringTable.GetString(183) Then
            App.SalesGlobals.Languages = New Utilidades.Idiomas
            App.SalesGlobals.Languages.TraducirFormulario(App.SalesGlobals.DbConnection, Me)
        End If
    End Sub

    Public Sub lanzarPrincipal(ByVal tamaño As Size, ByVal posicion As Point)
        InitializeComponent()
        ' Coloring follows InitializeComponent so the controls already exist.
        _colorizer.ColorearFormulario(Me)
        App.SalesGlobals.Resizer.CambiarTamaño(Me, Me.Width, Me.Height, tamaño.Width, tamaño.Height, App.NumericConstants.GetValue(88) <> 0)
        Me.Top = posicion.Y
        Me.Left = posicion.X
    End Sub

End Class
