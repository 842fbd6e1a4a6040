''' <summary>
''' One status update; BuildStatusMsg copies its fields into the posted JSON.
''' </summary>
Public Class HungryLamaOrderStatusMessage
    Public Property id As String
    Public Property key As String
    Public Property status As String
    Public Property changedDeliveryTime As String
    Public Property text As String
End Class
