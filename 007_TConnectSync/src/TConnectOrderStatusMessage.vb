''' <summary>
''' Carries the same five fields that HungryLamaConfirm fills in HungryLamaOrderStatusMessage.
''' </summary>
Public Class TConnectOrderStatusMessage
    Public Property id As String
    Public Property key As String
    Public Property status As String
    Public Property text As String
    Public Property changedDeliveryTime As String
End Class
