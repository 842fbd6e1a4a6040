''' <summary>
''' Turns order events into TConnectOrderStatusMessage objects and pushes them through
''' TconnectPOSAPIClient, reading the sandbox flag again on every send. Both public methods split
''' the combined argument on "_", so "123_abc" gives id 123 and key abc; an argument without "_"
''' throws, and the error is caught and logged. SendOrderZustellzeit adds numeric minutes to the
''' local time and formats the result in UTC, so "30" at 12:00 UTC gives 12:30:00+00:00. Non-numeric
''' info keeps the current time and becomes the text. SendOrderStatus maps the listed status strings
''' and sends nothing for any other value.
''' </summary>
Public Class LieferservicePOSAPIConfirm
    Private settings As New IntraSell_DLL.ClassSettings()
    Private client As New TconnectPOSAPIClient()

    Public Sub SendOrderZustellzeit(orderID_orderKey As String, info As String)
        Try
            IntraSell_DLL.ModuleLog.WriteLog("SendOrderZustellzeit orderID: " & orderID_orderKey & " Info: " & info)
            Dim minuten As Integer = 0
            Try
                If IsNumeric(info) Then
                    minuten = CInt(info)
                End If
            Catch ex As Exception

            End Try

            Dim orderIDVal As String = Split(orderID_orderKey, "_")(0)
            Dim orderKeyValue As String = Split(orderID_orderKey, "_")(1)
            Dim lTime As DateTime = Now
            lTime = lTime.AddMinutes(minuten)
            'In UTC time umrechnen
            Dim timeStr As String = Format(lTime.ToUniversalTime, "yyyy-MM-ddTHH:mm:ss+00:00")
            Dim msg As New TConnectOrderStatusMessage() With {.id = orderIDVal, .key = orderKeyValue, .status = TConnectOrderStatus.confirmed_change_delivery_time, .changedDeliveryTime = timeStr, .text = "Zustellzeit bestätigt " & timeStr}
            If Not IsNumeric(info) Then
                msg.changedDeliveryTime = timeStr
                msg.text = "Zustellung " & info
            End If
            Send(msg)
        Catch ex As Exception
            IntraSell_DLL.ModuleLog.WriteLog("SendOrderZustellzeit Fehler :" & ex.Message)
        End Try
    End Sub

    Public Sub SendOrderStatus(orderID_orderKey As String, intraSellStatus As String)
        Try
            IntraSell_DLL.ModuleLog.WriteLog("SendOrderStatus orderID: " & orderID_orderKey & " Status: " & intraSellStatus)
            Dim orderIDVal As String = Split(orderID_orderKey, "_")(0)
            Dim orderKeyValue As String = Split(orderID_orderKey, "_")(1)
            Dim msg As New TConnectOrderStatusMessage() With {.id = orderIDVal, .key = orderKeyValue, .changedDeliveryTime = "", .text = "Order Status " & intraSellStatus}
            If intraSellStatus = "NEU" Or intraSellStatus = "ausgedruckt" Then
                '"printed"
                msg.status = TConnectOrderStatus.printed
            ElseIf intraSellStatus = "abgeschlossen" Then
                '"printed"
                msg.status = TConnectOrderStatus.printed
            ElseIf intraSellStatus = "ANGENOMMEN" Then
                msg.status = TConnectOrderStatus.in_delivery
            ElseIf intraSellStatus = "KUECHE" Then
                msg.status = TConnectOrderStatus.kitchen
            ElseIf intraSellStatus = "ZUGESTELLT" Then
                msg.status = TConnectOrderStatus.delivered
            ElseIf intraSellStatus = "storniert" Then
                msg.status = TConnectOrderStatus.error_
            Else
                Exit Sub
            End If

            Send(msg)
        Catch ex As Exception
            IntraSell_DLL.ModuleLog.WriteLog("SendOrderStatus Fehler: " & ex.Message)
        End Try

    End Sub

    Private Sub Send(order As TConnectOrderStatusMessage)
        Dim isSandbox As Boolean = settings.ReadBoolean("tconnect_POSAPI_sandbox")
        client.SetOrderStatus(isSandbox, order)
    End Sub

End Class
