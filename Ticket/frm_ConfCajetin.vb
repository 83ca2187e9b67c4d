Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports Utilidades

''' <summary>
''' The cash drawer's settings (table Configuracion, read by the till when it opens the drawer):
''' the device it hangs from (a serial port, or else the receipt printer chosen below) and its
''' opening sequence, byte codes separated by "/". Probar opens the drawer with them.
''' </summary>
Public Class frm_ConfCajetin
    Inherits Form

    Private Shared _instancia As frm_ConfCajetin
    Private ReadOnly _conexion As OleDbConnection
    Friend WithEvents cbDispositivo As New ComboBox With {.Name = "cbDispositivo", .Location = New Point(120, 12), .Width = 280}
    Friend WithEvents cbImpresora As New ComboBox With {.Name = "cbImpresora", .DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(120, 48), .Width = 280}
    Friend WithEvents txtSecuencia As New TextBox With {.Name = "txtSecuencia", .Location = New Point(120, 84), .Width = 280}
    Friend WithEvents cmdGuardar As New Button With {.Name = "cmdGuardar", .Text = "Guardar", .Location = New Point(12, 124), .Size = New Size(120, 36)}
    Friend WithEvents cmdProbar As New Button With {.Name = "cmdProbar", .Text = "Probar", .Location = New Point(146, 124), .Size = New Size(120, 36)}
    Friend WithEvents cmd_Salir As New Button With {.Name = "cmd_Salir", .Text = "Salir", .Location = New Point(280, 124), .Size = New Size(120, 36)}

    Public Sub New(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String)
        _conexion = conexion
        Name = "frm_ConfCajetin"
        ClientSize = New Size(412, 172)
        Controls.AddRange({New Label With {.Text = "Dispositivo", .Location = New Point(12, 16), .AutoSize = True}, cbDispositivo,
                           New Label With {.Text = "Impresora", .Location = New Point(12, 52), .AutoSize = True}, cbImpresora,
                           New Label With {.Text = "Secuencia", .Location = New Point(12, 88), .AutoSize = True}, txtSecuencia,
                           cmdGuardar, cmdProbar, cmd_Salir})
        cbDispositivo.Items.AddRange(SerialPort.GetPortNames())
        cbImpresora.Items.Add("")
        For Each impresora As String In PrinterSettings.InstalledPrinters
            cbImpresora.Items.Add(impresora)
        Next
        Using r = New OleDbCommand("SELECT Dispositivo, PosImpresora, CajetinPaginas FROM Configuracion", conexion).ExecuteReader()
            If r.Read() Then
                cbDispositivo.Text = If(IsDBNull(r("Dispositivo")), "", CStr(r("Dispositivo")))
                Dim impresora = If(IsDBNull(r("PosImpresora")), "", CStr(r("PosImpresora")))
                If Not cbImpresora.Items.Contains(impresora) Then cbImpresora.Items.Add(impresora)
                cbImpresora.SelectedItem = impresora
                ' The first element of the stored sequence is not part of it (the till skips it).
                If Not IsDBNull(r("CajetinPaginas")) Then txtSecuencia.Text = String.Join("/", CStr(r("CajetinPaginas")).Split("/"c).Skip(1))
            End If
        End Using
        Call New Colorear(conexion, disco, proc, Name).ColorearFormulario(Me)
    End Sub

    Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, tamaño As Redimensionar, idioma As String) As frm_ConfCajetin
        Get
            If _instancia Is Nothing OrElse _instancia.IsDisposed Then _instancia = New frm_ConfCajetin(conexion, disco, proc, tamaño, idioma)
            Return _instancia
        End Get
    End Property

    Private Sub cmdGuardar_Click(sender As Object, e As EventArgs) Handles cmdGuardar.Click
        Dim cmd As New OleDbCommand("UPDATE Configuracion SET Dispositivo = ?, PosImpresora = ?, CajetinPaginas = ?", _conexion)
        For Each valor In {cbDispositivo.Text, CStr(cbImpresora.SelectedItem), "/" & txtSecuencia.Text}
            cmd.Parameters.Add(New OleDbParameter("", valor))
        Next
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub cmdProbar_Click(sender As Object, e As EventArgs) Handles cmdProbar.Click
        Dim codigos = (txtSecuencia.Text & "////").Split("/"c)
        Call New CajonMonedas().Abrir(cbDispositivo.Text, CStr(cbImpresora.SelectedItem), codigos(0), codigos(1), codigos(2), codigos(3), codigos(4))
    End Sub

    Private Sub cmd_Salir_Click(sender As Object, e As EventArgs) Handles cmd_Salir.Click
        Close()
    End Sub
End Class
