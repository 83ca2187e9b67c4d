' Opens the shop's secondary maintenance screens from buttons on the main form. Each click handler
' asks the target form's shared Instance function for a form, passing the same five values held by
' this form: _dbConnection, _userName, _password, _resizer and _idioma. It then shows that form.
' No handler depends on another or on call order. The handlers differ only in the form type they
' fetch and the button they are wired to.
Partial Public Class frm_PrincipalTPV
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Show opens the form without blocking, so this handler returns at once and the main form
    ''' stays usable. The object returned by Instance is not kept in this class.
    ''' </summary>
    Private Sub OpenColores(sender As Object, e As EventArgs) Handles btColores.Click
        Dim frm As Colores.frm_Principal = Colores.frm_Principal.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
        frm.Show()
    End Sub

    Private Sub OpenArreglos(sender As Object, e As EventArgs) Handles btArreglos.Click
        Dim frm As Arreglos.frm_Principal = Arreglos.frm_Principal.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
        frm.Show()
    End Sub

    Private Sub OpenMarcas(sender As Object, e As EventArgs) Handles btMarcas.Click
        Dim frm As Marcas.frm_Principal = Marcas.frm_Principal.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
        frm.Show()
    End Sub

    Private Sub OpenTalleres(sender As Object, e As EventArgs) Handles btTalleres.Click
        Dim frm As Talleres.frm_Principal = Talleres.frm_Principal.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
        frm.Show()
    End Sub

    Private Sub OpenServicios(sender As Object, e As EventArgs) Handles btServicios.Click
        Dim frm As Servicios.frm_Principal = Servicios.frm_Principal.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
        frm.Show()
    End Sub

    ''' <summary>
    ''' The namespace is spelled PackSPA, while the handler and button use PackSpa; Visual Basic
    ''' ignores case, so both resolve.
    ''' </summary>
    Private Sub OpenPackSpa(sender As Object, e As EventArgs) Handles btPackSpa.Click
        Dim frm As PackSPA.frm_Principal = PackSPA.frm_Principal.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
        frm.Show()
    End Sub

    Private Sub OpenPackServicios(sender As Object, e As EventArgs) Handles btPackServicios.Click
        Dim frm As PackServicios.frm_Principal = PackServicios.frm_Principal.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
        frm.Show()
    End Sub

    ''' <summary>
    ''' The Handles clause must match the button's declared name exactly, and this button uses the
    ''' btn prefix rather than bt; renaming either side breaks the wiring at compile time.
    ''' </summary>
    Private Sub OpenTemporadas(sender As Object, e As EventArgs) Handles btnTemporadas.Click
        Dim frm As Temporadas.frm_Principal = Temporadas.frm_Principal.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
        frm.Show()
    End Sub

    ''' <summary>
    ''' The Genero, Autor, Editorial and Lengua forms are named frmPrincipal, without the underscore
    ''' the other screens use.
    ''' </summary>
    Private Sub OpenGenero(sender As Object, e As EventArgs) Handles btGeneros.Click
        Dim frm As Genero.frmPrincipal = Genero.frmPrincipal.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
        frm.Show()
    End Sub

    Private Sub OpenAutor(sender As Object, e As EventArgs) Handles btAutores.Click
        Dim frm As Autor.frmPrincipal = Autor.frmPrincipal.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
        frm.Show()
    End Sub

    Private Sub OpenEditorial(sender As Object, e As EventArgs) Handles btEditoriales.Click
        Dim frm As Editorial.frmPrincipal = Editorial.frmPrincipal.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
        frm.Show()
    End Sub

    Private Sub OpenLengua(sender As Object, e As EventArgs) Handles btLenguas.Click
        Dim frm As Lengua.frmPrincipal = Lengua.frmPrincipal.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
        frm.Show()
    End Sub

    ''' <summary>
    ''' This button is named bt_razas, with an underscore, unlike the other bt buttons.
    ''' </summary>
    Private Sub OpenRazas(sender As Object, e As EventArgs) Handles bt_razas.Click
        Dim frm As Razas.frm_Principal = Razas.frm_Principal.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
        frm.Show()
    End Sub

End Class
