Imports IntraSell_Net_Web_Data_DLL

''' <summary>An imported order waiting for its pop-up.</summary>
Public Class ExternalOrder
    Public externalFile As String
    Public externalOrderId As String
    Public system As String
    Public intraSellOrder As ImportVorgang.Auftrag
    Public interfaceSchnittstelle As InterfaceSchnittstelle
End Class
