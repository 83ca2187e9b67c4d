' Part of the main point-of-sale form that opens the maintenance windows for products, suppliers,
' sections and payment methods, and adjusts the menu when it loads and closes. Each opener passes
' the same shared connection, credentials, resizer and language fields to the target form's
' Instance method and shows the result. The value of _databaseName drives most choices: which
' product form opens, which colours and buttons the menu uses, and which program code goes with a
' monthly update check on close.
Imports Utilidades
Imports System.Data.OleDb
Partial Public Class frm_PrincipalTPV
    Inherits System.Windows.Forms.Form


#Region "Productos"
    ''' <summary>
    ''' Picks one of three product forms by matching _databaseName exactly, so case and accents must
    ''' agree (e.g. "Pastelería" with the accent).
    ''' </summary>
    Private Sub OpenProductsForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProductos.Click


        If _databaseName = "Textil" Or _databaseName = "Jugueteria" Or _databaseName = "Viajes" Or _databaseName = "Zapatos" Or _databaseName = "Reprografia" Or _databaseName = "PapeleriaRegalos" Or _databaseName = "Floristeria" Or _databaseName = "Informatica" Then

            ' Every name in the list above gets this form; "Textil" and "Informatica" both land
            ' here.
            Dim fr As Productos.frm_PrincipalTextil = Productos.frm_PrincipalTextil.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
            fr.Show()
        ElseIf _databaseName = "Panaderia" Or _databaseName = "Pastelería" Then

            Dim fr As Productos.frm_PrincipalPanaderia = Productos.frm_PrincipalPanaderia.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
            fr.Show()
        Else

            ' Any name not listed in either branch falls through to the general product form.
            Dim fr As Productos.frm_Principal = Productos.frm_Principal.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
            fr.Show()
        End If
    End Sub
#End Region

#Region "Proveedores"
    Private Sub OpenSuppliersForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProveedores.Click
        Dim fr As Proveedores.frm_Principal = Proveedores.frm_Principal.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
        fr.Show()
    End Sub
#End Region

#Region "Sección"
    Private Sub OpenSectionsForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSecciones.Click
        Dim fr As Secciones.frm_Principal = Secciones.frm_Principal.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
        fr.Show()
    End Sub
#End Region

#Region "Forma de Pago"
    Private Sub OpenPaymentMethodsForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFormasPago.Click
        Dim fr As FormasPago.frm_Principal = FormasPago.frm_Principal.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
        fr.Show()
    End Sub
#End Region

    ''' <summary>
    ''' Runs on every closing of this form, not only when the user exits the program.
    ''' </summary>
    Private Sub CheckUpdatesOnClose(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        ' Reads the local clock, so the check happens only when the form closes on day 5 of the
        ' month; a close on any other day skips straight to clearing _activeInstance.
        If Date.Now.Day = 5 Then 'el dia 5 de cada mes compruebo las actualizaciones del programa

            Dim v As New Utilidades.Utilidades1(_connectionHelper, _userName, _password, _databaseName, Application.StartupPath)

            ' Exact-match chain from database name to a program code. Some names share a code:
            ' Charcuteria and Carniceria both give 8, BarLanchoneria and Pizzería both give 24,
            ' and BarCafeteria and BarEscaparate both give 37. A name not listed leaves
            ' cod_tipo_programa unset by this chain.
            If _databaseName = "Tintoreria" Then
                v.cod_tipo_programa = 39
            ElseIf _databaseName = "Estetica" Then
                v.cod_tipo_programa = 16
            ElseIf _databaseName = "Textil" Then
                v.cod_tipo_programa = 1
            ElseIf _databaseName = "Panaderia" Then
                v.cod_tipo_programa = 7
            ElseIf _databaseName = "Jugueteria" Then
                v.cod_tipo_programa = 28
            ElseIf _databaseName = "Joyeria" Then
                v.cod_tipo_programa = 25
            ElseIf _databaseName = "Charcuteria" Then
                v.cod_tipo_programa = 8
            ElseIf _databaseName = "Viajes" Then
                v.cod_tipo_programa = 22
            ElseIf _databaseName = "FruteriaVerduleria" Then
                v.cod_tipo_programa = 29
            ElseIf _databaseName = "Confiteria" Then
                v.cod_tipo_programa = 2
            ElseIf _databaseName = "Deporte" Then
                v.cod_tipo_programa = 34
            ElseIf _databaseName = "Mascotas" Then
                v.cod_tipo_programa = 38
            ElseIf _databaseName = "Informatica" Then
                v.cod_tipo_programa = 13
            ElseIf _databaseName = "Moteria" Then
                v.cod_tipo_programa = 40
            ElseIf _databaseName = "Carniceria" Then
                v.cod_tipo_programa = 8
            ElseIf _databaseName = "BarCafeteria" Then
                v.cod_tipo_programa = 37
            ElseIf _databaseName = "Restaurante" Then
                v.cod_tipo_programa = 15
            ElseIf _databaseName = "BarLanchoneria" Then
                v.cod_tipo_programa = 24
            ElseIf _databaseName = "Cazuelas" Then
                v.cod_tipo_programa = 4
            ElseIf _databaseName = "Pastelería" Then
                v.cod_tipo_programa = 31
            ElseIf _databaseName = "Zapatos" Then
                v.cod_tipo_programa = 46
            ElseIf _databaseName = "Reprografia" Then
                v.cod_tipo_programa = 41
            ElseIf _databaseName = "PapeleriaRegalos" Then
                v.cod_tipo_programa = 10
            ElseIf _databaseName = "Pizzería" Then
                v.cod_tipo_programa = 24
            ElseIf _databaseName = "Floristeria" Then
                v.cod_tipo_programa = 26
            ElseIf _databaseName = "BarEscaparate" Then
                v.cod_tipo_programa = 37
            End If

            Dim va As New VariablesIniciales
            Dim procAzure As String = ""
            ' procAzure starts empty and is passed into localizarProcesador. It is then read on
            ' the next step.
            Dim iniciarpath As String = va.localizarProcesador(procAzure)

            ' Copies the processor value onto v, so the object built below gets the program code
            ' and this value together.
            v.procAzure = procAzure
            ' Built with the shared connection helper and the configured v. The reference is not
            ' kept after this line.
            Dim u As New Buscar_Actualizaciones.CompruebaAz(_connectionHelper, v, "")
        End If

        ' Clears the shared instance on every close, whether or not the update check ran.
        _activeInstance = Nothing

    End Sub

    Private Sub ApplyMenuColors(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Case-sensitive substring test, so any database name containing "Plus" takes the
        ' bar-colour branch.
        If _databaseName.Contains("Plus") Then

            PanelMelsaRex.BackColor = _colorizer.ObtenerColor_Barras
            lblTitulo.ForeColor = Color.Black

        Else
            lblTitulo.ForeColor = _colorizer.ObtenerColorPadre
            ' A colour index of 12 overrides the parent colour and forces a black title.
            If _colorizer.ObtenerIndicecol = 12 Then lblTitulo.ForeColor = Color.Black
        End If

        ' Called after the colours are set and before the button changes below, which act on the
        ' buttons as they stand after this call.
        CargaFormularios()


        ' Substring match, so any name containing "Peluqueria" relabels btTalleres.
        If _databaseName.Contains("Peluqueria") Then
            btTalleres.Text = "Servicios"
        End If

        ' btAutores and btGeneros first take the positions of btTalleres and btArreglos, then all
        ' six buttons named here are hidden.
        If _databaseName.Contains("Libreria") Then
            btAutores.Location = btTalleres.Location
            btTalleres.Visible = False ' los talleres solo son para tintorería
            btAutores.Visible = False
            btGeneros.Location = btArreglos.Location
            btArreglos.Visible = False
            btGeneros.Visible = False
            btEditoriales.Visible = False
            btLenguas.Visible = False
        End If
    End Sub
End Class
