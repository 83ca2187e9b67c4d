' Records a client's technical characteristics (texture, characteristic, pathology, colour) and
' drives the form's startup and panel layout. The four combos are filled from lookup tables, the
' accept button saves their text through GrabarCarac, and CargarGridCaracteristicas then reloads
' the grid from the database. A grid click deletes that row. IdCliente selects the client's rows,
' and EsMigracion with IdDispositivoMigrar is set by CargarDatosMigracion and passed to every
' insert and delete. On Shown a licence check either closes the form or opens the characteristics
' view.
Imports Utilidades
Imports System.Data.OleDb

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private oConexion As Utilidades.ConexionBD
    ''' <summary>
    ''' Set by CargarDatosMigracion and handed, together with IdDispositivoMigrar, to each
    ''' Insert_BD_Local and Delete_BD_Local call in this file.
    ''' </summary>
    Private EsMigracion As Boolean
    Private IdDispositivoMigrar As String
    ''' <summary>
    ''' Holds the Tag of the zone button last chosen in SeleccionarZonaMoldeada.
    ''' </summary>
    Private gCodzona As String
    Private MiConexionBDAux As OleDbConnection
    Private oRedimensionar As Utilidades.Redimensionar
    Private oColor As Utilidades.Colorear

    Private PathApp As String
    Private IdDispositivo As String
    Private pUrlAccesoWeb As String
    ''' <summary>
    ''' IdCliente filters every characteristics query and is written into each saved row.
    ''' </summary>
    Private IdCliente, IdInstalacion As Int64
    ''' <summary>
    ''' Set to Nothing when the licence check fails, just before the form closes.
    ''' </summary>
    Private Shared gInstance As frmPrincipal

    ''' <summary>
    ''' Runs only when at least one of the four combos has text. If all are empty, the click does
    ''' nothing.
    ''' </summary>
    Private Sub cmdAceptarCaracteristicas_Click(sender As Object, e As EventArgs) Handles cmdAceptarCaracteristicas.Click
        If (cbTextura.Text <> "" Or cbCaracteristicas.Text <> "" Or cbPatologia.Text <> "" Or cbColor.Text <> "") Then

            ' This row, stamped with the current time, lasts only until CargarGridCaracteristicas
            ' clears the grid and reloads it from the table.
            gridCaracteristicas.Rows.Add()
            With gridCaracteristicas.Rows(gridCaracteristicas.Rows.Count - 1)
                .Cells("Fecha").Value = Date.Now
                .Cells("Textura").Value = IIf(cbTextura.Text.Length > 0, cbTextura.Text, "")
                .Cells("Caracteristica").Value = IIf(cbCaracteristicas.Text.Length > 0, cbCaracteristicas.Text, "")
                .Cells("Patologia").Value = IIf(cbPatologia.Text.Length > 0, cbPatologia.Text, "")
                .Cells("Color").Value = IIf(cbColor.Text.Length > 0, cbColor.Text, "")
            End With

            ' GrabarCarac reads the combo texts, so it must run before
            ' InicializarComboCaracteristicas clears them.
            GrabarCarac()
            CargarGridCaracteristicas()

            ' Whitespace-only text is saved but not added to the list. Added items last until
            ' cargarCombosCaracteristicas clears and refills the combos.
            If (cbTextura.Text.Trim.Length > 0) Then cbTextura.Items.Add(cbTextura.Text)
            If (cbCaracteristicas.Text.Trim.Length > 0) Then cbCaracteristicas.Items.Add(cbCaracteristicas.Text)
            If (cbPatologia.Text.Trim.Length > 0) Then cbPatologia.Items.Add(cbPatologia.Text)
            If (cbColor.Text.Trim.Length > 0) Then cbColor.Items.Add(cbColor.Text)

            InicializarComboCaracteristicas()
        End If
    End Sub
    ''' <summary>
    ''' Called after each save and after each row delete, so the combos start empty for the next
    ''' entry.
    ''' </summary>
    Private Sub InicializarComboCaracteristicas()
        cbTextura.Text = ""
        cbCaracteristicas.Text = ""
        cbPatologia.Text = ""
        cbColor.Text = ""
    End Sub


    ''' <summary>
    ''' Builds a "field=value" list joined by cComa. Text fields go through TextoLiteralSql and are
    ''' quoted, while numbers are inserted bare. The date comes from ToShortDateString, so its
    ''' format follows the current culture.
    ''' </summary>
    Public Sub GrabarCarac()

        Dim Id_Carac As Long = obtenerCodigo("TC_Caracteristica")
        Dim sCamposSql As String = ""
        sCamposSql = sCamposSql & "ID=" & Id_Carac & cComa
        sCamposSql = sCamposSql & "ID_Cliente=" & IdCliente & cComa
        sCamposSql = sCamposSql & "Textura='" & TextoLiteralSql(cbTextura.Text) & "'" & cComa
        sCamposSql = sCamposSql & "caracteristica='" & TextoLiteralSql(cbCaracteristicas.Text) & "'" & cComa
        sCamposSql = sCamposSql & "patologia='" & TextoLiteralSql(cbPatologia.Text) & "'" & cComa
        sCamposSql = sCamposSql & "color='" & TextoLiteralSql(cbColor.Text) & "'" & cComa
        sCamposSql = sCamposSql & "fecha='" & Date.Now.ToShortDateString & "'" & cComa
        ' The grid reload keeps only rows with eliminado=0, so a row saved here shows there only
        ' when IdInstalacion is 0.
        sCamposSql = sCamposSql & "eliminado=" & IdInstalacion & cComa
        oConexion.Insert_BD_Local("TC_Caracteristica", sCamposSql, IdDispositivoMigrar, EsMigracion, "")

    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal: O'Neil becomes
    ''' O''Neil. Nothing becomes "".
    ''' </summary>
    Private Function TextoLiteralSql(valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Clears the grid before reading, so any row added only on screen is discarded. The ID cell
    ''' filled here is what the cell-click handler uses to delete.
    ''' </summary>
    Public Sub CargarGridCaracteristicas()
        Dim sSQL As String = "select * from TC_Caracteristica where ID_cliente= " & IdCliente & " and eliminado=0"
        Dim MiReader As DataTableReader = oConexion.ConsultaBD_DataTableReader(sSQL)

        gridCaracteristicas.Rows.Clear()

        While MiReader.Read()
            Dim fila As Integer = gridCaracteristicas.Rows.Add
            With gridCaracteristicas.Rows(gridCaracteristicas.Rows.Count - 1)
                .Cells("ID").Value = MiReader("ID")
                .Cells("Fecha").Value = MiReader("Fecha")
                .Cells("Textura").Value = MiReader("Textura")
                .Cells("Caracteristica").Value = MiReader("Caracteristica")
                .Cells("Patologia").Value = MiReader("Patologia")
                .Cells("Color").Value = MiReader("Color")
            End With
        End While

    End Sub
    ''' <summary>
    ''' Each combo is cleared before it is filled, so repeated calls do not pile up entries. Only
    ''' lookup rows with Eliminado=0 are listed, sorted by the query.
    ''' </summary>
    Public Sub cargarCombosCaracteristicas()
        Dim oReaderTemp As DataTableReader

        oReaderTemp = oConexion.ConsultaBD_DataTableReader("SELECT * FROM TC_TexturaColor where Eliminado=0 order by textura")

        cbTextura.Items.Clear()

        While oReaderTemp.Read
            cbTextura.Items.Add(oReaderTemp("Textura"))
        End While

        oReaderTemp = oConexion.ConsultaBD_DataTableReader("SELECT * FROM TC_CaracTec where Eliminado=0 order by caracteristica")

        cbCaracteristicas.Items.Clear()

        While oReaderTemp.Read
            cbCaracteristicas.Items.Add(oReaderTemp("caracteristica"))
        End While

        oReaderTemp = oConexion.ConsultaBD_DataTableReader("SELECT * FROM TC_Patologia where Eliminado=0 order by Patologia")

        cbPatologia.Items.Clear()

        While oReaderTemp.Read
            cbPatologia.Items.Add(oReaderTemp("Patologia"))
        End While


        oReaderTemp = oConexion.ConsultaBD_DataTableReader("SELECT * FROM TC_Color where Eliminado=0 order by Color")

        cbColor.Items.Clear()

        While oReaderTemp.Read
            cbColor.Items.Add(oReaderTemp("Color"))
        End While

    End Sub

    Public Sub CargarDatosMigracion()
        'Comprobamos si estamos migrando los datos al nuevo movil o estamos cargando los datos desde SQL a tablets 
        'ya migrados. 
        'Si es migracion, primera vez, no hay datos en la tabala para éste dispositivo, si no existen datos, se quiere migrar
        'Si ya se han migrado datos, EsMigracion sera False y se cargaran los datos desde SQL local a la tablet
        Dim sSQL As String
        Dim oReaderTemp As DataTableReader
        ' Starts from the non-migration defaults. These remain if Dispositivos has no rows or its
        ' first value matches none of the cases below.
        IdDispositivoMigrar = ""
        EsMigracion = 0
        sSQL = "SELECT Top 1 Dispositivo from Dispositivos"
        oReaderTemp = oConexion.ConsultaBD_DataTableReader(sSQL)
        If oReaderTemp.Read Then
            If IsDBNull(oReaderTemp("Dispositivo")) Then
                EsMigracion = 1
                IdDispositivoMigrar = ""
            Else
                ' The three checks are independent. A null or empty value gives migration with an
                ' empty device id, and each of the two named values keeps that value as the device
                ' id.
                If (oReaderTemp("dispositivo") = "") Then
                    EsMigracion = 1
                    IdDispositivoMigrar = ""
                End If
                If (oReaderTemp("dispositivo") = "dis1") Then
                    'Para este caso estamos en migracion de datos, ya que recuperamos el ID de la configuracionde la url.
                    EsMigracion = 1
                    IdDispositivoMigrar = oReaderTemp("Dispositivo")
                End If
                If (oReaderTemp("dispositivo") = "dis2") Then
                    'Para este caso estamos en migracio entre dos dispositivos y solo
                    EsMigracion = 1
                    IdDispositivoMigrar = oReaderTemp("Dispositivo")
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' On licence failure the notice is shown modally and the form then closes. Otherwise the
    ''' characteristics button handler is called directly so that panel opens first.
    ''' </summary>
    Private Sub frmFichaTecnicaMovil_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If ComprobarLicencia() = False Then
            'Abrir el formulario que notifica que la licencia ha caducado.

            Dim f As New Avisos.frmModCaducado(MiConexionBDAux, PathApp, IdDispositivo, oRedimensionar, Usuario)

            f.ShowDialog()
            gInstance = Nothing
            Me.Close()
        Else
            cmdCaracteristicas_Click_1(cmdCaracteristicas, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Only two licence types can pass: LITE always passes, and FREE_30DIAS passes when
    ''' ComprobarFechas returns True. Any other type returns False.
    ''' </summary>
    Private Function ComprobarLicencia() As Boolean
        Dim oUtilidades As New Utilidades.Utilidades1(oConexion, PathApp, IdDispositivo, pUrlAccesoWeb, Application.StartupPath)
        Dim gsTipoLicTemp As String = oUtilidades.ObtenerTipoLic
        Dim bLicTemp As Boolean = False

        'Obtener los tipos de licencias de la BBDD, comprobar aquí los días, si están en fecha abrir el formulario,
        'si no notificar que la licencia ha caducado

        If gsTipoLicTemp = TIPO_LIC_LITE Then
            bLicTemp = True
        Else
            If gsTipoLicTemp = TIPO_LIC_FREE_30DIAS Then
                bLicTemp = oUtilidades.ComprobarFechas(gsTipoLicTemp)
            End If
        End If

        Return bLicTemp
    End Function

    ''' <summary>
    ''' Setting the label fires lblNomCliente_TextChanged, which copies the name to three other
    ''' labels. If no client row is found the label is left as it was, but all sections are still
    ''' reloaded.
    ''' </summary>
    Private Sub cargarNomCliente()
        Dim oReaderTemp As DataTableReader
        oReaderTemp = oConexion.ConsultaBD_DataTableReader("SELECT * FROM cliente where  id_cliente=" & IdCliente)
        If oReaderTemp.Read Then
            lblNomCliente.Text = oReaderTemp("Nom_cliente") & " " & oReaderTemp("cognomsClient")
        End If
        CargarGridCaracteristicas()
        CargarTrabajosColor()
        cargarDatosMoldeado()
        cargarObservacionesCli()
    End Sub
    ''' <summary>
    ''' Places the other three frames at the characteristics frame's position so all four panels
    ''' share one spot.
    ''' </summary>
    Private Sub RedimensionarFormularios()

        frTrabajosColor.Location = frCaracteristicas.Location
        frMoldeados.Location = frCaracteristicas.Location
        frObservaciones.Location = frCaracteristicas.Location
    End Sub

    ''' <summary>
    ''' Shared handler for the three zone buttons. It first puts all three back to the default
    ''' colour and lower position, then raises and highlights the clicked one.
    ''' </summary>
    Private Sub SeleccionarZonaMoldeada(sender As Object, e As EventArgs) Handles cmdZonaP.Click, cmdZonaL.Click, cmdZonaMF.Click
        cmdZonaAux_ActivacionFoco()
        With CType(sender, Button)
            .Visible = True
            ' Lifts the button above frMolde's top edge with a 3-pixel overlap. With Top=100 and
            ' Height=30, the button's Top becomes 73 and its bottom sits at 103.
            .Top = frMolde.Top - .Height + 3
            .BackColor = oColor.ObtenerColor_Foco
            ' gCodzona takes the zone's Tag and is set before gPasarPuntosGrid is called.
            gCodzona = .Tag
            gPasarPuntosGrid()
            txtTipoMolde.Focus()
        End With

    End Sub

    ''' <summary>
    ''' The default colour is taken from cmd_Salir. The tops are set 3 pixels above frMolde's
    ''' bottom, so with Top=100 and Height=200 each button's Top becomes 297.
    ''' </summary>
    Private Sub cmdZonaAux_ActivacionFoco()
        cmdZonaMF.BackColor = cmd_Salir.BackColor
        cmdZonaL.BackColor = cmd_Salir.BackColor
        cmdZonaP.BackColor = cmd_Salir.BackColor

        cmdZonaMF.Top = frMolde.Top + frMolde.Height - 3
        cmdZonaL.Top = cmdZonaMF.Top
        cmdZonaP.Top = cmdZonaMF.Top
    End Sub

    Private Sub gridCaracteristicas_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridCaracteristicas.CellClick
        ' Header clicks give RowIndex -1 and are ignored. A click on any cell of a data row
        ' deletes that row at once.
        If e.RowIndex > -1 Then
            With gridCaracteristicas.Rows(e.RowIndex)
                ' The database delete runs first because it reads the ID cell, which RemoveAt then
                ' discards.
                oConexion.Delete_BD_Local("TC_Caracteristica", IdDispositivoMigrar, EsMigracion, "ID=" & .Cells("ID").Value)
                gridCaracteristicas.Rows.RemoveAt(e.RowIndex)
                InicializarComboCaracteristicas()
            End With
        End If
    End Sub

    Private Sub lblNomCliente_TextChanged(sender As Object, e As EventArgs) Handles lblNomCliente.TextChanged
        Label27.Text = lblNomCliente.Text
        Label32.Text = lblNomCliente.Text
        Label33.Text = lblNomCliente.Text

    End Sub

    ''' <summary>
    ''' Shared by five text boxes. sender is an Object, so BackColor is resolved late, at run time.
    ''' </summary>
    Private Sub txtTipoMolde_GotFocus(sender As Object, e As EventArgs) Handles txtTiempoCalor.GotFocus, txtTipoCalor.GotFocus, txtTipoMolde.GotFocus, txtTiempoExposicion.GotFocus, txtObservacionesMolde.GotFocus
        sender.BackColor = oColor.ObtenerColor_Foco
    End Sub

    Private Sub txtTipoMolde_LostFocus(sender As Object, e As EventArgs) Handles txtTiempoCalor.LostFocus, txtTipoCalor.LostFocus, txtTipoMolde.LostFocus, txtTiempoExposicion.LostFocus, txtObservacionesMolde.LostFocus
        sender.BackColor = oColor.ObtenercolorTextBox
    End Sub

    ''' <summary>
    ''' Maps 0, 1 and 2 to zone codes. Any other index returns "".
    ''' </summary>
    Private Function OrdenarZona(i As Integer) As Object
        Dim x As String
        x = ""
        Select Case i
            Case 0
                x = "PA"
            Case 1
                x = "LC"
            Case 2
                x = "MFS"
        End Select
        Return x
    End Function

End Class
