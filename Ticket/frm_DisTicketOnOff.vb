' Declares the state of a Windows Forms form for laying out a printed ticket: the designer-managed
' controls and the private working fields next to them. The controls are spread over panels such
' as frCabecera, frDatosCliente, frDetalles, frPie and PanelTipoLetra. They include TextBoxes,
' Labels, Ticket.btnOnOff toggles, a font ListBox with two TrackBars, two scroll bars, CheckBoxes
' and buttons. The private fields keep text, flags, sizes and counts apart from any control. None
' of the fields has an initializer, so each one starts at its type's default value until it is
' assigned.
Imports System.Data.OleDb
Imports Configuracion.Configuracion
Imports BotonAyuda
Imports ConfRegional.ConfReg
Imports System.Drawing.Printing
Imports Utilidades
Imports LocucionVoz
Imports Microsoft.Reporting.WinForms
Imports FacturacionElectronicaPV
Imports ThoughtWorks.QRCode.Codec
Imports ThoughtWorks.QRCode.Codec.Data
Imports ThoughtWorks

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_DisTicketOnOff
    Inherits System.Windows.Forms.Form

    Dim cn As Utilidades.ConexionBD
    Dim u As Utilidades.Utilidades1
    ''' <summary>
    ''' Starts as Nothing. An OleDbConnection must be given a connection string and opened before
    ''' any OleDbCommand can use it, and it is IDisposable, so whoever opens it must close it.
    ''' </summary>
    Dim ConexionAccess As System.Data.OleDb.OleDbConnection

    'Declaramos las Clases
    Dim Redimen As Utilidades.Redimensionar
    Dim Colores As Utilidades.Colorear
    Dim VarInicio As Utilidades.VariablesIniciales

    Dim RutaImagenLogo As String ' Variable que guarda la ruta de la imagen del logo

    ''' <summary>
    ''' Both Doubles start at 0.
    ''' </summary>
    Dim valor As Double
    Dim Espera As Double
    Dim NomFuente As String

    ''' <summary>
    ''' These sizes are kept as String rather than as numbers, so any arithmetic or Font
    ''' construction needs an explicit conversion, and until they are assigned they hold Nothing
    ''' rather than zero.
    ''' </summary>
    Dim GrosorLinea As String
    Dim TamFuente As String
    Dim FormAccion As String
    ''' <summary>
    ''' Until assigned, both Colors hold Color.Empty, whose ARGB value is zero, so anything painted
    ''' with them is fully transparent.
    ''' </summary>
    Dim ColorSombra As Color
    Dim ColorBorde As Color
    Dim ImagenEnviada As String

    ''' <summary>
    ''' Shared, so a single slot exists for the whole application, not one per form. It holds
    ''' Nothing until assigned, and a reference left in it keeps that form object reachable after
    ''' the form closes.
    ''' </summary>
    Shared Instancia As frm_DisTicketOnOff

    ''' <summary>
    ''' IContainer for the form's non-visual components, which the designer pattern disposes
    ''' together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents fields are visible across the assembly, and assigning a new control to one
    ''' of them moves any Handles-clause handlers from the old instance to the new one
    ''' automatically.
    ''' </summary>
    Friend WithEvents fr_cabecera As System.Windows.Forms.Panel
    Friend WithEvents cmdGuardarDiseño As System.Windows.Forms.Button
    Friend WithEvents cmd_Salir As System.Windows.Forms.Button
    Friend WithEvents Bandera As System.Windows.Forms.PictureBox
    Friend WithEvents lblTitulo As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents frDatosCliente As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtNomTicket As System.Windows.Forms.TextBox
    Friend WithEvents frDetalles As System.Windows.Forms.Panel
    ''' <summary>
    ''' btnOnOff is a control type from the Ticket namespace. Its fields appear in several panels
    ''' alongside the Labels declared next to them.
    ''' </summary>
    Friend WithEvents btnOnOffTotalLetras As Ticket.btnOnOff
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents btnOnOffDesglose As Ticket.btnOnOff
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtCambio As System.Windows.Forms.TextBox
    Friend WithEvents txtEntrega As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtTotalFinal As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtPUnit As System.Windows.Forms.TextBox
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents txtUds As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtDireccion As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtDNI As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtEmpleado As System.Windows.Forms.TextBox
    Friend WithEvents txtCuota As System.Windows.Forms.TextBox
    Friend WithEvents txtBase As System.Windows.Forms.TextBox
    Friend WithEvents txtNomImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents btnSubTotal As Ticket.btnOnOff
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents lblNumDecimales As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents lblNumCaracteres As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtLinea_8 As System.Windows.Forms.TextBox
    Friend WithEvents txtLinea_7 As System.Windows.Forms.TextBox
    Friend WithEvents txtLinea_6 As System.Windows.Forms.TextBox
    Friend WithEvents txtLinea_5 As System.Windows.Forms.TextBox
    Friend WithEvents txtLinea_4 As System.Windows.Forms.TextBox
    Friend WithEvents txtLinea_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtLinea_2 As System.Windows.Forms.TextBox
    Friend WithEvents txtLinea_1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite the lbl_ prefix, these fields are TextBox controls, not Labels, so they accept user
    ''' edits unless ReadOnly is set on them.
    ''' </summary>
    Friend WithEvents lbl_txtComentarioFinal As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtGracias As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtImpuestosIncluidos As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtFormaPago As System.Windows.Forms.TextBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents lbl_txtCuota As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtBase As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtNomImpuesto As System.Windows.Forms.TextBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents lbl_txtCambio As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtEntrega As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents lbl_txtTotalFinal As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPUnit As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtUds As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_txtDireccion As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbl_txtTelefono As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents lbl_txtDNI As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents lbl_txtCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents lbl_txtEmpleado As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents lbl_txtNomTicket As System.Windows.Forms.TextBox
    Friend WithEvents frImagen As System.Windows.Forms.Panel
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents cmdImprimirPrueba As System.Windows.Forms.Button
    ''' <summary>
    ''' A ListBox reports no selection as SelectedIndex -1 and throws ArgumentOutOfRangeException if
    ''' set past its last item.
    ''' </summary>
    Friend WithEvents ListaCabecera As System.Windows.Forms.ListBox
    ''' <summary>
    ''' On a WinForms scroll bar the user can only reach Maximum minus LargeChange plus 1, not
    ''' Maximum itself, so any value derived from these bars tops out there.
    ''' </summary>
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents cmdPruebaConImagen As System.Windows.Forms.Button
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents btnOnOffPUnitario As Ticket.btnOnOff
    Friend WithEvents Label48 As System.Windows.Forms.Label
    ''' <summary>
    ''' lblSubtotal is a TextBox while lblValSubTotal is a Label, so the two behave differently for
    ''' editing and focus even though their names match.
    ''' </summary>
    Friend WithEvents lblSubtotal As System.Windows.Forms.TextBox
    Friend WithEvents lblValSubTotal As System.Windows.Forms.Label
    Friend WithEvents lblTotalLetras As System.Windows.Forms.Label
    Friend WithEvents txtCodBarras As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents btnOnOffCodBarrasDesc As Ticket.btnOnOff
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents cmdPie As System.Windows.Forms.Button
    Friend WithEvents cmdDetalles As System.Windows.Forms.Button
    Friend WithEvents cmdDatosCliente As System.Windows.Forms.Button
    Friend WithEvents cmdCabecera As System.Windows.Forms.Button
    Friend WithEvents frPie As System.Windows.Forms.Panel
    Friend WithEvents lblCaracteres As System.Windows.Forms.Label
    Friend WithEvents lblNumLineas As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtComentarioFinal As System.Windows.Forms.TextBox
    Friend WithEvents txtGracias As System.Windows.Forms.TextBox
    Friend WithEvents txtImpuestosIncluidos As System.Windows.Forms.TextBox
    Friend WithEvents txtFormaPago As System.Windows.Forms.TextBox
    Friend WithEvents frCabecera As System.Windows.Forms.Panel
    Friend WithEvents btnOnOffEmail As Ticket.btnOnOff
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnOnOffTelefono As Ticket.btnOnOff
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnOnOffWeb As Ticket.btnOnOff
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnOnOffCIF As Ticket.btnOnOff
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtEditar As System.Windows.Forms.TextBox
    Friend WithEvents btnOnOffProvincia As Ticket.btnOnOff
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnOnOffPoblacion As Ticket.btnOnOff
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnOnOffDireccion As Ticket.btnOnOff
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnOnOffNombre As Ticket.btnOnOff
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnOnOffImagen As Ticket.btnOnOff
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnOnOffVariasLineasDesc As Ticket.btnOnOff
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents btnOnOffCodBarras As Ticket.btnOnOff
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lbl_txtPoblacion As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPoblacion As System.Windows.Forms.TextBox
    Friend WithEvents PanelTipoLetra As System.Windows.Forms.Panel
    Friend WithEvents btnSalirFuente As System.Windows.Forms.Button
    Friend WithEvents lblTipoLetra As System.Windows.Forms.Label
    Friend WithEvents lblTamLetraCuerpo As System.Windows.Forms.Label
    Friend WithEvents lblTamLetraTitulo As System.Windows.Forms.Label
    Friend WithEvents btnGuardarTipoLetra As System.Windows.Forms.Button
    ''' <summary>
    ''' A TrackBar's Value is an Integer that must lie between Minimum and Maximum, and setting it
    ''' outside that range throws ArgumentOutOfRangeException. Moving its value into the String
    ''' fields TamTitulo and TamCuerpo therefore needs a conversion both ways.
    ''' </summary>
    Friend WithEvents SelectorTamCuerpo As System.Windows.Forms.TrackBar
    Friend WithEvents SelectorTamTitulo As System.Windows.Forms.TrackBar
    Friend WithEvents ListTipoFuente As System.Windows.Forms.ListBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents btnTipoTamLetra As System.Windows.Forms.Button
    Friend WithEvents lblPosImagen As System.Windows.Forms.Label
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdTextoProteccion As System.Windows.Forms.Button
    Friend WithEvents BtnOnOffProteccion As Ticket.btnOnOff
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents BtnOnOffCodQR As Ticket.btnOnOff
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents BotonAyuda1 As BotonAyuda.BotonAyuda
    ''' <summary>
    ''' Each CheckBox exposes a Boolean Checked state and starts unchecked unless the designer sets
    ''' otherwise.
    ''' </summary>
    Friend WithEvents chkGraciasCentrado As System.Windows.Forms.CheckBox
    Friend WithEvents chkImpuestosCentrado As System.Windows.Forms.CheckBox
    Friend WithEvents chkFPagoCentrado As System.Windows.Forms.CheckBox
    Friend WithEvents LocucionVozMini5 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini4 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini3 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini2 As LocucionVoz.LocucionVozMini
    Friend WithEvents LocucionVozMini1 As LocucionVoz.LocucionVozMini
    Friend WithEvents BtnOnOffMostrarPob As Ticket.btnOnOff
    Friend WithEvents BtnOnOffMostrarDir As Ticket.btnOnOff
    Friend WithEvents BtnOnOffMostrarTel As Ticket.btnOnOff
    Friend WithEvents BtnOnOffMostrarDNI As Ticket.btnOnOff
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label

    ''' <summary>
    ''' Starts as False.
    ''' </summary>
    Dim Cargando As Boolean
    ''' <summary>
    ''' Starts at 0, which as a ListBox index names the first item rather than "no selection", since
    ''' ListBox uses -1 for that.
    ''' </summary>
    Dim LineaSeleccionada As Integer
    Dim Modificado As Boolean
    Dim NomTicket As String
    ''' <summary>
    ''' All these text fields start as Nothing, so calling Trim, Length or similar members on one of
    ''' them before it is assigned throws NullReferenceException.
    ''' </summary>
    Dim NomImpuesto As String
    Dim TextoFormaPago As String
    Dim TextoImpuestos As String
    Dim TextoGracias As String
    Dim TextoComentario As String
    Dim TextoCodBarras As String
    Dim TextoProteccion As String
    ''' <summary>
    ''' Both flags start as False, so the image and the QR code are off until something sets them.
    ''' </summary>
    Dim ImprimirImagen As Boolean
    Dim ImprimirQR As Boolean
    Dim FuenteTitulo As String
    Dim FuenteCuerpo As String
    Dim TamTitulo As String
    Dim TamCuerpo As String
    Dim PosImagen As String
    ''' <summary>
    ''' Line and character counts start at 0.
    ''' </summary>
    Dim NumLineas As Integer
    ''' <summary>
    ''' Starts as Nothing, like every reference field here that has no New.
    ''' </summary>
    Dim Impresion As Imprimir
    ''' <summary>
    ''' A printer name kept as text. In System.Drawing.Printing, a PrinterSettings object given an
    ''' unknown PrinterName reports IsValid as False instead of failing at once.
    ''' </summary>
    Dim NomImpresora As String
    ''' <summary>
    ''' A report path kept as text. Microsoft.Reporting.WinForms LocalReport reads a report
    ''' definition from a file path through ReportPath.
    ''' </summary>
    Dim RutaInforme As String
    ''' <summary>
    ''' Paper sizes are Single and start at 0. System.Drawing.Printing.PaperSize takes whole
    ''' hundredths of an inch as Integer, so handing these values to it needs rounding.
    ''' </summary>
    Dim AnchoPapel As Single
    Dim AltoPapel As Single
    Dim NumCaracteres As Integer

End Class
