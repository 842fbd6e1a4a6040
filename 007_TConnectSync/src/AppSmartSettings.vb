''' <summary>
''' Holds the API credentials, token and branch, and builds both endpoint URLs by plain
''' concatenation. For example, ApiUrl "A" gives OrderUrl "A/order/order.php", and BranchID_Optional
''' is appended unchanged after branch_id=.
''' </summary>
Public Class AppSmartSettings

    Property Benutzer As String
    Property Passwort As String
    Property ApiUrl As String

    Property Token As String

    ReadOnly Property OrdersUrl As String
        Get
            Return ApiUrl & "/s2api/" & Token & "/ordersmart-pos-api-xml/get-orders?branch_id=" & BranchID_Optional
        End Get
    End Property

    Property BranchID_Optional As String


    ReadOnly Property OrderUrl As String
        Get
            Return ApiUrl & "/order/order.php"
        End Get
    End Property
End Class
