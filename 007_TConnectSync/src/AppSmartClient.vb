' Talks to an HTTP order API using settings that LoadSettings reads fresh from ClassSettings on
' each call. GetWebClient builds a UTF-8 WebClient with Basic authentication. GetOrderAsFileAsync
' fetches the orders XML through that client and saves it to a fixed local file, but only when the
' XML contains a given text. SendOrderStatus reports an accepted order with a time in minutes by
' calling a query-string URL. Failures in SendOrderStatus are logged and swallowed, while failures
' in the order fetch reach the caller.
Imports System.IO
Imports System.Net
Imports IntraSell_DLL

Public Class AppSmartClient

    Public Shared Function GetWebClient(settings As AppSmartSettings) As WebClient
        ' This setting is process-wide, so it applies to every later HTTP connection in the
        ' process, not just this client.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim client = New WebClient() With {.Encoding = System.Text.Encoding.UTF8}
        Dim user = settings.Benutzer
        Dim pass = settings.Passwort
        ' The credentials are joined as user:pass and encoded to bytes as ASCII, so any non-ASCII
        ' character becomes '?' before Base64.
        Dim authInfo = System.Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(user & ":" & pass))
        client.Headers(HttpRequestHeader.Authorization) = "Basic " & authInfo
        Return client
    End Function

    Public Shared Function LoadSettings() As AppSmartSettings
        Dim settings = New ClassSettings()
        Return New AppSmartSettings() With {.Token = settings.Read("appsmart_token"), .Benutzer = settings.Read("appsmart_benutzer"), .Passwort = settings.Read("appsmart_passwort"), .ApiUrl = settings.Read("appsmart_api_url"), .BranchID_Optional = settings.Read("appsmart_branch")}
    End Function

    Public Shared Sub SendOrderStatus(orderID As String, minuten As String, Optional Status As String = "NEU")
        Try
            ModuleLog.WriteLog("SendOrderStatus orderID: " & orderID & " Info: " & minuten & " Status: " & Status)
            Dim minutenZahl As Short = 0
            ' Non-numeric text, or a number too large for Short, leaves 0: "15" gives 15 and "abc"
            ' gives 0.
            If IsNumeric(minuten) Then
                Try
                    minutenZahl = CInt(minuten)
                Catch ex As Exception

                End Try
            End If
            Dim settings = LoadSettings()
            Dim client As WebClient
            client = GetWebClient(settings)
            Dim clientV = VIPClient.GetVIPClient()
            ' The placeholders are replaced as plain text with no URL encoding. For order "123"
            ' and 15 minutes the query holds o=123&ak=Accepted&m=15%20Minuten. Status is only
            ' logged; ak is always Accepted.
            Dim url As String = settings.OrderUrl + "?a=@Token&o=@OrderId&ak=@Reply&m=@Min%20Minuten&p=IntraSell"
            url = url.Replace("@Token", settings.Token)
            url = url.Replace("@OrderId", orderID)
            url = url.Replace("@Min", CStr(minutenZahl))
            url = url.Replace("@Reply", "Accepted")
            ModuleLog.WriteLog("Call " & url)
            Dim s As String = clientV.DownloadString(url)
            ModuleLog.WriteLog("SendOrderStatus OK. Response: " & s)
        Catch ex As Exception
            ModuleLog.WriteLog("SendOrderStatus Fehler :" & ex.Message)
        End Try
    End Sub

    Private Async Function GetOrdersAsync(settings As AppSmartSettings) As Task(Of String)
        Dim client As WebClient
        client = GetWebClient(settings)
        ModuleLog.WriteLog("AppSmart call " & settings.OrdersUrl)
        Return Await client.DownloadStringTaskAsync(settings.OrdersUrl)
    End Function

    Public Async Function GetOrderAsFileAsync(contentFilter As String) As Task(Of String)
        Dim xml As String
        xml = Await GetOrdersAsync(LoadSettings())
        ' An empty filter matches any XML, and a Nothing filter throws.
        If xml.Contains(contentFilter) Then
            ' The name is relative, so the file lands in the current working directory and is
            ' overwritten on each match.
            File.WriteAllText(tmpFilename, xml)
            Return tmpFilename
        End If
        Return Nothing
    End Function
    Public Const tmpFilename As String = "appsmart_tmp.xml"
End Class
