Imports System.Net
Imports IntraSell_DLL

''' <summary>Confirms VIP orders on the platform's order.php (URL from the vip_api_url setting).</summary>
Public Class VIPClient

    ''' <summary>
    ''' Every call gets a new WebClient with UTF-8 encoding, so DownloadString decodes the answer as
    ''' UTF-8.
    ''' </summary>
    Public Shared Function GetVIPClient() As WebClient
        Return New WebClient() With {.Encoding = System.Text.Encoding.UTF8}
    End Function

    ''' <summary>Errors are only logged. Non-numeric minuten sends 0.</summary>
    Public Shared Sub SendOrderStatus(orderID As String, minuten As String, Optional Status As String = "NEU")
        Try
            ModuleLog.WriteLog("VIP SendOrderStatus orderID: " & orderID & " Info: " & minuten & " Status: " & Status)
            ' orderID and Status are escaped. Only a number reaches m: "15" gives m=15%20Minuten,
            ' and "bald" gives m=0%20Minuten.
            Dim url As String = New ClassSettings().Read("vip_api_url") & "/order/order.php?o=" & Uri.EscapeDataString(orderID) &
                                "&ak=Accepted&m=" & If(IsNumeric(minuten), CInt(minuten), 0) & "%20Minuten&s=" & Uri.EscapeDataString(Status) & "&p=IntraSell"
            ModuleLog.WriteLog("Call " & url)
            ' The call is a GET. Any exception from DownloadString or from building the URL lands
            ' in the Catch and is only logged, so callers never see it.
            ModuleLog.WriteLog("VIP SendOrderStatus OK. Response: " & GetVIPClient().DownloadString(url))
        Catch ex As Exception
            ModuleLog.WriteLog("VIP SendOrderStatus Fehler :" & ex.Message)
        End Try
    End Sub
End Class
