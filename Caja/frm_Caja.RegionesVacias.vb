Imports PanelTactil.PanelTactil
Imports System.Threading


Partial Public Class frm_Caja
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

#End Region

#Region "Declaraciones / Utilidades"

#End Region

#Region "Load"

#End Region

#Region "Procedimientos Locales"

#End Region

End Class
