Imports System.Text
Imports System.Net
Imports System.IO
Imports System.Threading.Tasks
Imports IntraSell_DLL

''' <summary>
''' Sends HTTP calls to the POS API. Settings go into a WebClient carrying key and Basic auth
''' headers, which is then used to fetch new orders and to post order status messages.
''' </summary>
Public Class TconnectPOSAPIClient

    ' ReSharper disable once UnusedMember.Global
    Public Function GetConnectionSettings(sandbox As Boolean) As TakeawaySettings
        ' Stored settings are read only in live mode. Sandbox values are fixed, and the live
        ' status URL is fixed while the live orders URL comes from settings.
        Dim settings As New ClassSettings
        Dim takeawaysettings = New TakeawaySettings
        If sandbox Then
            ' The sandbox URL has the restaurant id already in its path. A live URL may instead
            ' carry a <RestaurantId> placeholder, which GetOrdersAsync fills in.
            takeawaysettings.OrdersUrl = "https://sandbox-pull-posapi.takeaway.com/1.0/orders/1234567"
            takeawaysettings.StatusUrl = "https://sandbox-pull-posapi.takeaway.com/1.0/status"
            takeawaysettings.API_KEY = "<sandbox-api-key>"

            takeawaysettings.restaurantid = "test-username-123"
            takeawaysettings.username = "test-username-123"
            takeawaysettings.password = "<sandbox-password>"
        Else
            takeawaysettings.OrdersUrl = settings.Read(ClassSettings.Parameter.tconnect_POSAPI_api_url)
            takeawaysettings.StatusUrl = "https://posapi.takeaway.com/1.0/status"

            takeawaysettings.API_KEY = settings.Read(ClassSettings.Parameter.tconnect_POSAPI_api_key)

            takeawaysettings.restaurantid = settings.Read(ClassSettings.Parameter.tconnect_POSAPI_restaurant_id)
            takeawaysettings.username = settings.Read(ClassSettings.Parameter.tconnect_POSAPI_restaurant_username)
            takeawaysettings.password = settings.Read(ClassSettings.Parameter.tconnect_POSAPI_restaurant_password)
        End If

        Return takeawaysettings
    End Function

    ''' <summary>
    ''' Builds a fresh client for each call. Setting the protocol is process-wide, so every later
    ''' connection in the process is limited to TLS 1.2.
    ''' </summary>
    Public Function GetWebClient(settings As TakeawaySettings) As WebClient
        'Allowing TLS 1.2 for .net 4.0 applications
        System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim objWebClient = New WebClient()

        ' The single-string form of Add takes "name:value" and splits it into the Apikey header.
        objWebClient.Headers.Add("Apikey:" & settings.API_KEY)

        objWebClient.Encoding = Encoding.UTF8

        Dim strUserName = settings.username
        Dim strPassword = settings.password

        ' Basic auth encodes "username:password", e.g. user and pw give dXNlcjpwdw==.
        Dim strAuthorization = Convert.ToBase64String(Encoding.ASCII.GetBytes(strUserName & ":" & strPassword))

        objWebClient.Headers(HttpRequestHeader.Authorization) = "Basic " & strAuthorization

        Return objWebClient

    End Function

    ''' <summary>
    ''' Builds the status JSON by replacing placeholders. Only text is JSON-escaped, so id, status,
    ''' key and changedDeliveryTime must not contain quotes or backslashes.
    ''' </summary>
    Private Function BuildStatusMsg(orderStatus As TConnectOrderStatusMessage)

        Dim msg = "{""id"":""@id"", ""status"":""@status"", ""key"":""@key"", ""text"":""@text""}"

        If orderStatus.status = TConnectOrderStatus.confirmed_change_delivery_time Then
            ' Only the delivery-time-change status carries changedDeliveryTime. For other statuses
            ' that placeholder is absent and its replacement below has no effect.
            msg = "{""id"":""@id"", ""status"":""@status"", ""key"":""@key"", ""text"":""@text"", ""changedDeliveryTime"":""@changedDeliveryTime""}"

            '"{
            '	      "id": "12345678-9012-3456-7890-1234567890ab",
            '	      "status": "confirmed_change_delivery_time",
            '	      "key": "https://example.com/path/to/objects/12345678-9012-3456-7890-1234567890ab?hmac=0e861",
            '	      "text": "Een korte toelichting over wat hier is gebeurd",
            '	      "changedDeliveryTime": "2014-05-09T11:30:00"
            '      }"

        End If

        msg = msg.Replace("@id", orderStatus.id)
        msg = msg.Replace("@status", orderStatus.status)
        msg = msg.Replace("@key", orderStatus.key)
        msg = msg.Replace("@text", Web.HttpUtility.JavaScriptStringEncode(orderStatus.text))
        msg = msg.Replace("@changedDeliveryTime", orderStatus.changedDeliveryTime)
        Return msg
    End Function

    ''' <summary>
    ''' Settings are resolved again on every call before delegating to the private overload.
    ''' </summary>
    Public Sub SetOrderStatus(sandbox As Boolean, order As TConnectOrderStatusMessage)
        Dim settings = GetConnectionSettings(sandbox)
        SetOrderStatus(settings, order)

    End Sub

    ''' <summary>
    ''' All failures are logged and swallowed, so callers get no sign that a status was not
    ''' delivered.
    ''' </summary>
    Private Sub SetOrderStatus(settings As TakeawaySettings, orderStatus As TConnectOrderStatusMessage)

        Try
            ModuleLog.WriteLog("Lieferservice POSAPI SetOrderStatus")
            Dim msg = BuildStatusMsg(orderStatus)

            ModuleLog.WriteLog(msg)
            Debug.Print("Send status ")
            Debug.Print(msg)

            Dim objWebClient = GetWebClient(settings)

            objWebClient.Headers.Add(HttpRequestHeader.ContentType, "application/json;charset=UTF-8")

            ModuleLog.WriteLog("Lieferservice POSAPI call " + settings.StatusUrl)

            Dim oWStream As IO.Stream
            ' OpenWrite uses POST by default; the request is completed when the stream is closed,
            ' and the response body is not read.
            oWStream = objWebClient.OpenWrite(settings.StatusUrl)


            Dim oBytes = Encoding.UTF8.GetBytes(msg)

            Try
                oWStream.Write(oBytes, 0, oBytes.Length)
            Finally
                oWStream.Close()
            End Try


            ModuleLog.WriteLog("Lieferservice POSAPI SetOrderStatus OK")

        Catch ex As Exception
            ModuleLog.WriteLog("Lieferservice POSAPI SetOrderStatus FAILED " + ex.Message)
        End Try
    End Sub

    Private Async Function GetOrdersAsync(settings As TakeawaySettings) As Task(Of String)
        Dim objWebClient = GetWebClient(settings)
        Dim url = settings.OrdersUrl
        ' Fills in the restaurant id only where the configured URL contains the <RestaurantId>
        ' placeholder.
        url = url.Replace("<RestaurantId>", settings.restaurantid)

        ModuleLog.WriteLog("Lieferservice POSAPI call " + url)

        Return Await objWebClient.DownloadStringTaskAsync(url)

    End Function


    ''' <summary>
    ''' The response is written to a fixed file in the working directory, so each poll overwrites
    ''' the last. An empty response gives Nothing and no file is written.
    ''' </summary>
    Public Async Function GetOrderAsFileAsync(sandbox As Boolean) As Task(Of String)

        Dim response = Await GetOrdersAsync(GetConnectionSettings(sandbox))
        If response <> "" Then
            System.IO.File.WriteAllText("tconnect_tmp.json", response)
            Return "tconnect_tmp.json"
        End If
        Return Nothing
    End Function

End Class


''' <summary>
''' Plain holder for the values GetConnectionSettings fills and GetWebClient and the request methods
''' read.
''' </summary>
Public Class TakeawaySettings
    Public Property API_KEY As String
    Public Property restaurantid As String
    Public Property username As String
    Public Property password As String
    Public Property OrdersUrl As String
    Public Property StatusUrl As String
End Class

''' <summary>
''' String values for the status field of BuildStatusMsg; error_ has a trailing underscore because
''' Error is a Visual Basic keyword.
''' </summary>
Public Class TConnectOrderStatus
    Public Const printed As String = "printed"
    Public Const confirmed_change_delivery_time As String = "confirmed_change_delivery_time"
    Public Const error_ As String = "error"
    Public Const kitchen As String = "kitchen"
    Public Const in_delivery As String = "in_delivery"
    Public Const delivered As String = "delivered"

    '{
    '"id": "12345678-9012-3456-7890-1234567890ab",
    '"status": "confirmed_change_delivery_time",
    '"key": "https://example.com/path/to/objects/12345678-9012-3456-7890-1234567890ab?hmac=0e861",
    '"text": "Een korte toelichting over wat hier is gebeurd",
    '"changedDeliveryTime": "2014-05-09T11:30:00"
    '}

End Class
