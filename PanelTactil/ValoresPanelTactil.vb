''' <summary>
''' Valores compartidos del espacio de nombres PanelTactil. 029 frmEspera lee
''' PanelTactil.Posicion_Actual; nada lo cambia, así que vale 0.
''' </summary>
Public Module ValoresPanelTactil
    Public Posicion_Actual As Integer
End Module
