''' <summary>
''' Status values sent as text; confirmed_change_delivery_time also makes BuildStatusMsg add a
''' changedDeliveryTime field.
''' </summary>
Public Class HungryLamaOrderStatus
    Public Const printed As String = "printed"
    Public Const confirmed_change_delivery_time As String = "confirmed_change_delivery_time"
    Public Const error_ As String = "error"
    Public Const kitchen As String = "kitchen"
    Public Const in_delivery As String = "in_delivery"
    Public Const delivered As String = "delivered"
End Class
