Imports System.Data.OleDb
Imports Utilidades

Partial Public Class frm_DiseñoTicket

    ''' <summary>The table of the ticket layout: one row per line (Linea, Etiqueta, Texto).</summary>
    Private Const tDiseñoTicket As String = "tDiseñoTicket"
    ''' <summary>What the values of a layout line start with: the quote that opens its line number.</summary>
    Private Const ItemDiseñoTicket As String = "'"
    ''' <summary>The number of the first line of the default layout.</summary>
    Private Const numPredefinido As Integer = 0
    ''' <summary>What parts the shop's name from its address, and what a quote in its description becomes.</summary>
    Private Const Delimitado As String = " "
    ''' <summary>The flag the layout writes hand to ConexionBD.</summary>
    Private Const AvisoErrores As Boolean = True
    ''' <summary>Whether the header may be edited while the default layout is rebuilt.</summary>
    Public AutoDiseñar As Boolean
    ''' <summary>Whether the window opens with its saved notice shown.</summary>
    Public VerBotonGuardar As Boolean

    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
        InitializeComponent()
        _oleConnection = conexion
        _database = New ConexionBD(conexion)
        _resizer = tamaño
        _colorizer = New Colorear(conexion, disco, proc, Name)
        _colorizer.ColorearFormulario(Me)
    End Sub

    Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String) As frm_DiseñoTicket
        Get
            If _instance Is Nothing OrElse _instance.IsDisposed Then _instance = New frm_DiseñoTicket(conexion, disco, proc, tamaño, idioma)
            Return _instance
        End Get
    End Property

    ''' <summary>Shows the layout's lines: each line's text in ct_datos_N and its tag in lbl_datos_N, and their count.</summary>
    Private Sub CargarLineas()
        Dim lineas = _database.ConsultaBD_DataTable("SELECT Linea, Etiqueta, Texto FROM " & tDiseñoTicket & " ORDER BY Linea")
        For Each fila As DataRow In lineas.Rows
            For Each caja In Controls.Find("ct_datos_" & CInt(fila("Linea")), True)
                caja.Text = If(IsDBNull(fila("Texto")), "", CStr(fila("Texto")))
            Next
            For Each caja In Controls.Find("lbl_datos_" & CInt(fila("Linea")), True)
                caja.Text = If(IsDBNull(fila("Etiqueta")), "", CStr(fila("Etiqueta")))
            Next
        Next
        lblNumLineas.Text = CStr(lineas.Rows.Count)
    End Sub
End Class
