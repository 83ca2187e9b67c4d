''' <summary>The part's globals that its files read and set.</summary>
Friend Module Globales
    ''' <summary>Whether electronic invoicing is in use; nothing in this part turns it on.</summary>
    Public g_usoFacturacionElectronica As Boolean
    ''' <summary>Set by the reprint window while a document is chosen to be copied.</summary>
    Public g_provieneDeCopiarFactura As Boolean
End Module

''' <summary>What the part's messages share.</summary>
Friend Module Comun
    ''' <summary>The title of the part's message boxes: the program's name.</summary>
    Public Function GetTituloMsgBox() As String
        Return Application.ProductName
    End Function
End Module
