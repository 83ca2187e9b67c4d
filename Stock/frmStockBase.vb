Imports System.Data.OleDb
Imports AppShared
Partial Public Class frmStockBase
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"
    Dim _migrationText As String = ""
#End Region

#Region "Constructor"
    Public Sub New(ByVal Tipo As Integer, ByVal titulo As String)

        Me._connection = New Utilidades.ConexionBD(AppState.MainConnection)
        AppState.CurrentStatus = AppState.CurrentCode & AppState.CurrentCategory
        ' lanzarPrincipal runs InitializeComponent, so it must come before any control is touched.
        ' Without it, every control reference in the Select below would be Nothing.
        lanzarPrincipal()

        Me.OperationType = Tipo

        'Layout segun el tipo
        Select Case Tipo
            ' Each visibility flag comes from gCom.VisualizaCampo for the matching StockVirtual
            ' field. Label11 and txtStockCInt are then moved onto the slots of Label8 and
            ' txtCoste, so both pairs share one position.
            Case AccionMercancia.StockVirtual ' Stock Virtual 
                Me.UnitsLabel.Visible = gCom.VisualizaCampo(StockVirtual.Unidades)
                Me.text_Unidades.Visible = gCom.VisualizaCampo(StockVirtual.Unidades)
                Me.Label9.Visible = gCom.VisualizaCampo(StockVirtual.ObservacionesActualizar)
                Me.txtObs.Visible = gCom.VisualizaCampo(StockVirtual.Observaciones)
                Me.txtCoste.Visible = gCom.VisualizaCampo(StockVirtual.CosteMedioUnitario)
                Me.Label8.Visible = gCom.VisualizaCampo(StockVirtual.CosteMedioAfectado)
                ' Label11 takes its vertical position from Label8 and its horizontal position from
                ' Label7. The two coordinates come from different controls.
                Me.Label11.Top = Me.Label8.Top
                Me.Label11.Left = Me.Label7.Left
                Me.txtStockCInt.Top = Me.txtCoste.Top
                ' Location sets both coordinates, so it overrides the Top assigned just above. The
                ' net effect is that txtStockCInt sits exactly where txtCoste is.
                Me.txtStockCInt.Location = Me.txtCoste.Location
                Me.txt_udCI.Top = Me.text_Unidades.Top
                Me.Label10.Top = Me.UnitsLabel.Top
                ' Label12 is moved onto Label10's new position, and each one's visibility is set
                ' separately. The flags decide which of the two shows in that shared place.
                Me.Label12.Location = Me.Label10.Location
                Me.Label10.Visible = gCom.VisualizaCampo(StockVirtual.umedInv)
                Me.Label12.Visible = gCom.VisualizaCampo(StockVirtual.Unimedida)

                Exit Select
            Case AccionMercancia.StockReal ' Stock Real
                Me.UnitsLabel.Visible = gCom.VisualizaCampo(StockReal.Unidades)
                Me.text_Unidades.Visible = gCom.VisualizaCampo(StockReal.Unidades)
                Me.Label9.Visible = gCom.VisualizaCampo(StockReal.ObservacionesActualizar)
                Me.txtObs.Visible = gCom.VisualizaCampo(StockReal.Observaciones)
                Me.txtCoste.Visible = gCom.VisualizaCampo(StockReal.CosteMedioUnitario)
                Me.Label8.Visible = gCom.VisualizaCampo(StockReal.CosteMedioAfectado)
                Me.Label11.Top = Me.Label8.Top
                Me.Label11.Left = Me.Label7.Left
                Me.txtStockCInt.Top = Me.txtCoste.Top
                Me.txtStockCInt.Location = Me.txtCoste.Location
                Me.txt_udCI.Top = Me.text_Unidades.Top
                Me.Label10.Top = Me.UnitsLabel.Top
                ' This follows the same layout as Stock Virtual, but lbldevCi takes the shared
                ' spot next to Label10 instead of Label12.
                Me.lbldevCi.Location = Me.Label10.Location
                Me.Label10.Visible = gCom.VisualizaCampo(StockReal.umedInv)
                Me.lbldevCi.Visible = gCom.VisualizaCampo(StockReal.Unimedida)

                Exit Select

            ' Defectuoso repositions only Label14, which is placed on UnitsLabel's location.
            ' txtStockCInt and txt_udCI keep their designer positions and only get visibility
            ' flags.
            Case AccionMercancia.Defectuoso ' Defectuoso
                Me.Label11.Visible = gCom.VisualizaCampo(StockDefectuoso.StockCInt)
                Me.txtStockCInt.Visible = gCom.VisualizaCampo(StockDefectuoso.StockCInt)
                Me.Label10.Visible = gCom.VisualizaCampo(StockDefectuoso.umedInv)
                Me.txt_udCI.Visible = gCom.VisualizaCampo(StockDefectuoso.Unimedida)
                Me.UnitsLabel.Visible = gCom.VisualizaCampo(StockDefectuoso.Unidades)
                Me.Label14.Location = Me.UnitsLabel.Location
                Me.Label14.Visible = gCom.VisualizaCampo(StockDefectuoso.TipoCargo)


                Exit Select
            ' In VB a Case with no statements does nothing, and control never falls through.
            ' CambioUniMed and Arreglo therefore keep the designer layout untouched.
            Case AccionMercancia.CambioUniMed ' Cambio U.Medida
            ' This Case matches the literal value 6 rather than an AccionMercancia member.
            Case 6   ' Salida de Equipo
                Me.UnitsLabel.Visible = gCom.VisualizaCampo(SalidaEquipo.Unidades)
                Me.lblEntrada.Location = Me.UnitsLabel.Location
                Me.lblEntrada.Visible = gCom.VisualizaCampo(SalidaEquipo.TipoEntrada)
                Me.Label9.Visible = gCom.VisualizaCampo(SalidaEquipo.ObservacionesActualizar)
                Me.txtObs.Visible = gCom.VisualizaCampo(SalidaEquipo.Observaciones)
                ' Label10's text is copied from lblEntrada, which has just been placed over
                ' UnitsLabel.
                Me.Label10.Text = Me.lblEntrada.Text
                Exit Select
            Case AccionMercancia.ComoHoy ' Como Hoy
                Me.Label9.Visible = gCom.VisualizaCampo(ComoHoy.ObservacionesActualizar)
                Me.txtObs.Visible = gCom.VisualizaCampo(ComoHoy.Observaciones)
                Me.cmdComenzarInventario.Visible = gCom.VisualizaCampo(ComoHoy.Comenzar)

                Exit Select
            ' There is no Exit Select here, but none is needed, because a VB Case block ends at
            ' the next Case.
            Case AccionMercancia.PresInv  ' presentación de inventario
                Me.Label11.Visible = gCom.VisualizaCampo(PresInv.StockCInt)
                Me.txtStockCInt.Visible = gCom.VisualizaCampo(PresInv.StockCInt)
                Me.Label10.Visible = gCom.VisualizaCampo(PresInv.umedInv)
                Me.txt_udCI.Visible = gCom.VisualizaCampo(PresInv.Unimedida)
                Me.Label12.Location = Me.UnitsLabel.Location
                Me.UnitsLabel.Visible = gCom.VisualizaCampo(PresInv.Unidades)
                Me.Label12.Visible = gCom.VisualizaCampo(PresInv.TipoCargo)
            Case AccionMercancia.Arreglo
            ' RegularLlegada uses udAlbaran for the units field. lblTraspaso takes the spot that
            ' Label12 or lbldevCi take for the other stock types.
            Case AccionMercancia.RegularLlegada
                Me.UnitsLabel.Visible = gCom.VisualizaCampo(RegularLlegada.udAlbaran)
                Me.text_Unidades.Visible = gCom.VisualizaCampo(RegularLlegada.udAlbaran)
                Me.Label9.Visible = gCom.VisualizaCampo(RegularLlegada.ObservacionesActualizar)
                Me.txtObs.Visible = gCom.VisualizaCampo(RegularLlegada.Observaciones)
                Me.txtCoste.Visible = gCom.VisualizaCampo(RegularLlegada.CosteMedioUnitario)
                Me.Label8.Visible = gCom.VisualizaCampo(RegularLlegada.CosteMedioAfectado)
                Me.Label11.Top = Me.Label8.Top
                Me.Label11.Left = Me.Label7.Left
                Me.txtStockCInt.Top = Me.txtCoste.Top
                Me.txtStockCInt.Location = Me.txtCoste.Location
                Me.txt_udCI.Top = Me.text_Unidades.Top
                Me.Label10.Top = Me.UnitsLabel.Top
                Me.lblTraspaso.Location = Me.Label10.Location
                Me.Label10.Visible = gCom.VisualizaCampo(RegularLlegada.umedInv)
                Me.lblTraspaso.Visible = gCom.VisualizaCampo(RegularLlegada.Unimedida)

                Exit Select

        End Select


        ' Every "@" in Label9's designer text is replaced by the title. For example, a text of
        ' "Actualizar @" with titulo "Stock" becomes "Actualizar Stock". This runs after
        ' lanzarPrincipal, so it acts on the text as left by translation.
        Me.Label9.Text = Me.Label9.Text.Replace("@", titulo)
        Me.lblTitulo.Text = titulo
        Me.Text = titulo
    End Sub

    ''' <summary>
    ''' The steps run in a fixed order: controls are created, coloring is applied, the saved size is
    ''' applied, the form is translated, and then colors are captured into AppState. Each step
    ''' relies on the controls already existing.
    ''' </summary>
    Public Sub lanzarPrincipal()
        'Cargas Iniciales
        InitializeComponent()

        ' The coloring settings are keyed by the executing assembly's name, cPunto and the full
        ' type name of this form. Forms of different types therefore get separate settings.
        AppState.ColorSettings = New Utilidades.Colorear(AppState.MainConnection, AppState.CurrentCode, AppState.CurrentCategory, _
            System.Reflection.Assembly.GetExecutingAssembly().GetName().Name & cPunto & Me.GetType().ToString)

        AppState.ColorSettings.ColorearFormulario(Me)

        ' The saved dimensions are applied to the form here and then replaced by the form's
        ' resulting width and height.
        AppState.ResizeSettings.ObtenerDimensiones(_savedWidth, _savedHeight)
        AppState.ResizeSettings.CambiarTamaño(Me, Me.Width, Me.Height, _savedWidth, _savedHeight, gRedimFormularios)
        _savedWidth = Me.Width
        _savedHeight = Me.Height

        'traducción
        ApplyTranslation()

        'Inicia aqui los controles Propios
        AppState.SecondaryColor = AppState.ColorSettings.Obtenercolorletra
        ' PrimaryColor is read from the exit button's border color only after coloring and
        ' translation have run. It reflects whatever those steps left on that button.
        AppState.PrimaryColor = Me.cmd_Salir.FlatAppearance.BorderColor
    End Sub


    Private Sub ApplyTranslation()
        ' Translation is skipped entirely when CurrentStep equals gIdiomaDiseño, and the form keeps
        ' its designer texts.
        If AppState.CurrentStep <> gIdiomaDiseño Then
            ' A new Idiomas instance is created on each call and replaces the one held in
            ' AppState.
            AppState.CurrentLanguage = New Utilidades.Idiomas
            AppState.CurrentLanguage.TraducirFormulario(AppState.MainConnection, Me)
        End If
    End Sub

#End Region

End Class
