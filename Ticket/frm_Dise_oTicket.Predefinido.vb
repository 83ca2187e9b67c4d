' Windows form logic that rebuilds a predefined ticket layout in a local design table and drives
' the form's visible controls. On load it runs CrearDiseñoPredefinido before CargarLineas, so the
' rows CargarLineas reads from the design table come from the rebuild just done.
' CrearDiseñoPredefinido takes header text from the first row of ticket_datos, then adds fixed
' body and totals rows. Each row is numbered by offset from numPredefinido (0 to 14).
Imports Utilidades

Partial Public Class frm_DiseñoTicket
    Inherits System.Windows.Forms.Form

    Private Sub DecreaseLineCount(sender As Object, e As EventArgs) Handles cmdMenos.Click
        ' The count is kept only as the label's text. It is parsed with CInt, decremented and
        ' written back, so the label must already hold an integer string.
        lblNumLineas.Text = (CInt(lblNumLineas.Text) - 1)
    End Sub

    Private Sub HandleFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The header panel's enabled state follows AutoDiseñar only while the layout is rebuilt
        ' and loaded. It is then forced back to True.
        fr_cabecera.Enabled = AutoDiseñar
        CrearDiseñoPredefinido()
        CargarLineas()
        fr_cabecera.Enabled = True
        MostrarGuardado(VerBotonGuardar)
    End Sub

    Public Sub MostrarGuardado(activar As Boolean)
        frGrabado.Visible = activar
        ' The right side is a comparison, not an assignment. The buttons show when activar equals
        ' VerBotonGuardar: both True shows them, False against True hides them, and both False
        ' shows them.
        fr_botones.Visible = activar = VerBotonGuardar
    End Sub

#Region "Predefinidos"
    Private Shared Function TextoSQL(valor As Object) As String
        ' Nothing and DBNull both become an empty string, so missing columns give empty text
        ' instead of an exception.
        If valor Is Nothing OrElse IsDBNull(valor) Then Return ""
        ' Doubling each single quote keeps the value inside one SQL string literal, so a'b becomes
        ' a''b.
        Return valor.ToString.Replace("'", "''")
    End Function

    Public Sub CrearDiseñoPredefinido()
        ' The design table is cleared first, so the rows inserted below are the only ones
        ' CargarLineas reads afterwards.
        _database.Delete_BD_Local(tDiseñoTicket, "", AvisoErrores, "")

        Dim dr As Data.DataTableReader = _database.ConsultaBD_DataTableReader("SELECT descripcion, devolucioneshor, denominacion, direccion, identificador, fveserie FROM ticket_datos")

        Dim Linea As String


        ' Only the first ticket_datos row is used. If there is none, rows +0 to +4 are skipped,
        ' but the body rows from +5 on are still inserted.
        If dr.Read Then
            'BOTICA
            Linea = ItemDiseñoTicket & numPredefinido & "', "
            Linea = Linea & "'', '" & dr("descripcion").ToString.Replace("'", Delimitado) & "', "

            _database.Insert_BD_Local(tDiseñoTicket, Linea, "", AvisoErrores, "")

            'Horario
            Linea = ItemDiseñoTicket & (numPredefinido + 1) & "', "
            Linea = Linea & "'', '" & TextoSQL(dr("devolucioneshor")) & "', "

            _database.Insert_BD_Local(tDiseñoTicket, Linea, "", AvisoErrores, "")

            'Local
            Linea = ItemDiseñoTicket & (numPredefinido + 2) & "', "
            ' Name and address go into one text value, joined by Delimitado.
            Linea = Linea & "'', '" & TextoSQL(dr("denominacion")) & Delimitado & TextoSQL(dr("direccion")) & "', "

            _database.Insert_BD_Local(tDiseñoTicket, Linea, "", AvisoErrores, "")

            'DNI
            Linea = ItemDiseñoTicket & (numPredefinido + 3) & "', "
            Linea = Linea & "'<DatosCliente>', '" & TextoSQL(dr("identificador")) & "', "

            _database.Insert_BD_Local(tDiseñoTicket, Linea, "", AvisoErrores, "")

            'FVE
            Linea = ItemDiseñoTicket & (numPredefinido + 4) & "', "
            Linea = Linea & "'<InfoFVE>', 'FVE: " & TextoSQL(dr("fveserie")) & "', "

            _database.Insert_BD_Local(tDiseñoTicket, Linea, "", AvisoErrores, "")
        End If

        Dim EslinDato As String = "<DATO>"
        ' Only the TICKET design tags the item row <ALBARAN>. Every other design uses <DATO>.
        If _designName = "TICKET" Then EslinDato = "<ALBARAN>"

        'Descripción
        Linea = ItemDiseñoTicket & (numPredefinido + 5) & "', "
        Linea = Linea & "'" & EslinDato & "', ' $Cant. $Nom..........................                            $Dto.      $neto', "

        _database.Insert_BD_Local(tDiseñoTicket, Linea, "", AvisoErrores, "")

        Linea = ItemDiseñoTicket & (numPredefinido + 6) & "', "
        Linea = Linea & "'<LineaBlanco>', ' ', "

        _database.Insert_BD_Local(tDiseñoTicket, Linea, "", AvisoErrores, "")

        'SUMA AHORRO
        Linea = ItemDiseñoTicket & (numPredefinido + 7) & "', "
        Linea = Linea & "'<CabeceraTotalAhorro>', '                Suma Ahorro PVL        Bonificado       Ahorro Dto', "

        _database.Insert_BD_Local(tDiseñoTicket, Linea, "", AvisoErrores, "")

        'SUMA AHORRO
        Linea = ItemDiseñoTicket & (numPredefinido + 8) & "', "
        Linea = Linea & "'<CabeceraTotalAhorro>', '                            $AhorroSumaPVL           $SumaDto', "

        _database.Insert_BD_Local(tDiseñoTicket, Linea, "", AvisoErrores, "")

        Linea = ItemDiseñoTicket & (numPredefinido + 9) & "', "
        ' Rows +9 and +10 are identical dashed separators, giving two separator lines before the
        ' total.
        Linea = Linea & "'<LineaGuiones>', '------------------------------------------------', "

        _database.Insert_BD_Local(tDiseñoTicket, Linea, "", AvisoErrores, "")

        Linea = ItemDiseñoTicket & (numPredefinido + 10) & "', "
        Linea = Linea & "'<LineaGuiones>', '------------------------------------------------', "

        _database.Insert_BD_Local(tDiseñoTicket, Linea, "", AvisoErrores, "")

        'IMPORTE TOTAL
        Linea = ItemDiseñoTicket & (numPredefinido + 11) & "', "
        Linea = Linea & "'<FVETotal>', '                  TOTAL                                  $ImporteTotal', "

        _database.Insert_BD_Local(tDiseñoTicket, Linea, "", AvisoErrores, "")

        'AHorro total
        Linea = ItemDiseñoTicket & (numPredefinido + 12) & "', "
        Linea = Linea & "'<TotalAhorro>', '                         Ahorro Total ($SumaDto%)              $SumaDto', "

        _database.Insert_BD_Local(tDiseñoTicket, Linea, "", AvisoErrores, "")

        'RECARGO EQUIVALENCIA
        Linea = ItemDiseñoTicket & (numPredefinido + 13) & "', "
        Linea = Linea & "'<LineaReEqu>', '                                                 $LineaReequ% $LineaReequImp', "

        _database.Insert_BD_Local(tDiseñoTicket, Linea, "", AvisoErrores, "")

        'IGV
        Linea = ItemDiseñoTicket & (numPredefinido + 14) & "', "
        Linea = Linea & "'<LineaIGV>', '                         $LineaIGV% $LineaIGVImp% $LineaIGVBaseImp', "

        _database.Insert_BD_Local(tDiseñoTicket, Linea, "", AvisoErrores, "")

    End Sub
#End Region


End Class
