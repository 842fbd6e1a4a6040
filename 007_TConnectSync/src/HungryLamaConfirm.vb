Imports IntraSell_DLL

''' <summary>Tells HungryLama the confirmed delivery time and later status changes of an order.</summary>
Public Class HungryLamaConfirm
    Private client As New HungryLamaClient()

    ''' <summary>
    ''' Non-numeric info gives 0 minutes and is sent as text. Returns HungryLama's answer text.
    ''' </summary>
    Public Function SendOrderZustellzeit(orderID As String, info As String) As String
        ModuleLog.WriteLog("HungryLama SendOrderZustellzeit orderID: " & orderID & " Info: " & info)
        Dim minuten As Integer = If(IsNumeric(info), CInt(info), 0)
        Dim timeStr As String = Format(Now.AddMinutes(minuten).ToUniversalTime, "yyyy-MM-ddTHH:mm:ss+00:00")
        Dim msg As New HungryLamaOrderStatusMessage With {.id = orderID, .key = OrderKey(orderID), .status = HungryLamaOrderStatus.confirmed_change_delivery_time,
                                                          .changedDeliveryTime = timeStr, .text = "Zustellzeit bestätigt " & timeStr}
        If Not IsNumeric(info) Then msg.text = "Zustellung " & info
        Return CStr(client.SendOrderStatus(False, msg))
    End Function

    ''' <summary>Maps IntraSell's status onto HungryLama's; an unlisted status sends nothing.</summary>
    Public Sub SendOrderStatus(vorgang As VorgangInBearbeitung, orderID As String, intraSellStatus As String)
        ModuleLog.WriteLog("HungryLama SendOrderStatus orderID: " & orderID & " Status: " & intraSellStatus)
        Dim status As String
        Select Case intraSellStatus
            Case "NEU", "ausgedruckt", "abgeschlossen" : status = HungryLamaOrderStatus.printed
            Case "ANGENOMMEN" : status = HungryLamaOrderStatus.in_delivery
            Case "KUECHE" : status = HungryLamaOrderStatus.kitchen
            Case "ZUGESTELLT" : status = HungryLamaOrderStatus.delivered
            Case "storniert" : status = HungryLamaOrderStatus.error_
            Case Else : Exit Sub
        End Select
        client.SendOrderStatus(False, New HungryLamaOrderStatusMessage With {.id = orderID, .key = OrderKey(orderID), .status = status, .changedDeliveryTime = "",
                                                                             .text = "Order Status " & intraSellStatus})
    End Sub

    ''' <summary>The order's key: the order ID is "id_key", as the converter names the order files.</summary>
    Private Shared Function OrderKey(orderID As String) As String
        Return If(orderID.Contains("_"), orderID.Substring(orderID.IndexOf("_"c) + 1), "")
    End Function
End Class
