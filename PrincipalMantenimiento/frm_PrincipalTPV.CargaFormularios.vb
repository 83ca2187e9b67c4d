' Partial class of the main form that adjusts its menu buttons according to the text held in
' _databaseName, and opens the sizes window when btTallas is clicked. CargaFormularios matches
' that text against fixed labels, makes a chosen set of buttons visible and, for some labels,
' moves buttons onto the positions of other buttons. The click handler passes the form's stored
' connection, credentials, resizer and language fields to the window it opens, so those fields
' must already be set before the button can be clicked.
Partial Public Class frm_PrincipalTPV
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Matches _databaseName against fixed labels. It only ever sets Visible to True and never
    ''' hides anything, so a button left out of a branch keeps the state it already had. A value
    ''' that matches no label changes nothing on the form.
    ''' </summary>
    Private Sub CargaFormularios()
        Select Case _databaseName
            Case "Operadores"
                btServicios.Visible = True
                btPackServicios.Visible = True
                btPackSpa.Visible = True

                bt_razas.Visible = True

            Case "Gerente"
                btServicios.Visible = True
                btPackServicios.Visible = True
                btPackSpa.Visible = True
                btnTemporadas.Visible = True

                bt_razas.Visible = True

            Case "Centrales"
                btPackSpa.Visible = True
                btMarcas.Visible = True
                btTallas.Visible = True
                btTalleres.Visible = True
                btColores.Visible = True
                btArreglos.Visible = True
                btnTemporadas.Visible = True
                ' Location is a Point structure, so this copies btTallas's coordinates as they are
                ' now; moving btTallas later does not move btServicios. This branch does not
                ' itself make btServicios or btPackServicios visible, so whether they show depends
                ' on their existing state.
                btServicios.Location = btTallas.Location
                btPackServicios.Location = btColores.Location
                bt_razas.Visible = True

            Case "Marcas"
                btPackServicios.Visible = True
                btPackSpa.Visible = True
                btMarcas.Visible = True
                btTallas.Visible = True
                btTalleres.Visible = True
                btColores.Visible = True
                btArreglos.Visible = True
                btnTemporadas.Visible = True
                ' Only btServicios is moved here; btPackServicios keeps its own position and is
                ' made visible above.
                btServicios.Location = btTallas.Location
                bt_razas.Visible = True

            Case "Tallas"
                btPackServicios.Visible = True
                btPackSpa.Visible = True
                btMarcas.Visible = True
                btTallas.Visible = True
                btTalleres.Visible = True
                btColores.Visible = True
                btArreglos.Visible = True
                btnTemporadas.Visible = True
                btServicios.Location = btTallas.Location
                ' bt_razas takes btColores's coordinates even though btColores is also made
                ' visible in this branch, so the two share one position. "Arreglos" applies the
                ' same steps.
                bt_razas.Location = btColores.Location
                bt_razas.Visible = True

            Case "Talleres"
                btPackSpa.Visible = True
                btMarcas.Visible = True
                btTallas.Visible = True
                btTalleres.Visible = True
                btColores.Visible = True
                btArreglos.Visible = True
                btnTemporadas.Visible = True
                btServicios.Location = btTallas.Location
                btPackServicios.Location = btColores.Location
                ' Three buttons are moved, into the slots of btTallas, btColores and btTalleres.
                ' "Marcas y nivel 3" repeats this branch exactly. "Marcas y CCC" does the same
                ' moves but does not make btPackSpa visible.
                btPackSpa.Location = btTalleres.Location
                bt_razas.Visible = True

            ' Makes all ten buttons visible and moves none of them, the same as "Todas".
            Case "Colores"
                btServicios.Visible = True
                btPackServicios.Visible = True
                btPackSpa.Visible = True
                btMarcas.Visible = True
                btTallas.Visible = True
                btTalleres.Visible = True
                btColores.Visible = True
                btArreglos.Visible = True
                btnTemporadas.Visible = True
                bt_razas.Visible = True

            Case "Arreglos"
                btPackServicios.Visible = True
                btPackSpa.Visible = True
                btMarcas.Visible = True
                btTallas.Visible = True
                btTalleres.Visible = True
                btColores.Visible = True
                btArreglos.Visible = True
                btnTemporadas.Visible = True
                btServicios.Location = btTallas.Location
                bt_razas.Location = btColores.Location
                bt_razas.Visible = True

            Case "Marcas y CCC"
                btMarcas.Visible = True
                btTallas.Visible = True
                btTalleres.Visible = True
                btColores.Visible = True
                btArreglos.Visible = True
                btnTemporadas.Visible = True
                btServicios.Location = btTallas.Location
                btPackServicios.Location = btColores.Location
                btPackSpa.Location = btTalleres.Location
                bt_razas.Visible = True

            Case "Marcas y nivel 3"
                btPackSpa.Visible = True
                btMarcas.Visible = True
                btTallas.Visible = True
                btTalleres.Visible = True
                btColores.Visible = True
                btArreglos.Visible = True
                btnTemporadas.Visible = True
                btServicios.Location = btTallas.Location
                btPackServicios.Location = btColores.Location
                btPackSpa.Location = btTalleres.Location
                bt_razas.Visible = True

            Case "Todas"
                btServicios.Visible = True
                btPackServicios.Visible = True
                btPackSpa.Visible = True
                btMarcas.Visible = True
                btTallas.Visible = True
                btTalleres.Visible = True
                btColores.Visible = True
                btArreglos.Visible = True
                btnTemporadas.Visible = True
                bt_razas.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Show opens the window without blocking, so this menu stays usable while the sizes window is
    ''' open.
    ''' </summary>
    Private Sub btTallas_Click(sender As System.Object, e As System.EventArgs) Handles btTallas.Click
        ' The open form's connection, disk, processor, resizer and language are passed on. The
        ' sizes window therefore works against the same database session as this menu.
        Dim frm As Tallas.frm_Principal = Tallas.frm_Principal.Instance(_dbConnection, _userName, _password, _resizer, _idioma)
        frm.Show()
    End Sub
End Class
