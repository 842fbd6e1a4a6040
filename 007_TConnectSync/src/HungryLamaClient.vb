Imports IntraSell_DLL
Imports System.Net
Imports Newtonsoft.Json
Imports System.Text
Imports System.IO

''' <summary>
''' Fetches pending orders from the HungryLama API and posts order status updates. Both use
''' Basic-authenticated clients from GetWebClient, with settings chosen by GetConnectionSettings.
''' </summary>
Public Class HungryLamaClient
    Inherits AbstractClient

    ''' <summary>
    ''' In sandbox mode the endpoints and credentials are fixed. Otherwise they come from
    ''' ClassSettings keys: the restaurant id is appended to the API URL for orders, and /status is
    ''' appended for status posts.
    ''' </summary>
    Public Function GetConnectionSettings(sandbox As Boolean) As HungryLamaClientSettings
        Dim settings As New ClassSettings
        Dim hlSettings As New HungryLamaClientSettings

        If sandbox Then
            hlSettings.OrdersUrl = "https://griton-dev-hungrylama-at.azurewebsites.net/api/v1/order/49"
            hlSettings.StatusUrl = "https://griton-dev-hungrylama-at.azurewebsites.net/api/v1/order/status"

            hlSettings.username = "sandbox-restaurant@mail.example"
            hlSettings.password = "YOUR_SANDBOX_PASSWORD"
        Else
            hlSettings.OrdersUrl = settings.Read("hungrylama_api_url") + "/" + settings.Read("hungrylama_restaurant_id")
            hlSettings.StatusUrl = settings.Read("hungrylama_api_url") + "/status"

            hlSettings.username = settings.Read("hungrylama_restaurant_username")
            hlSettings.password = settings.Read("hungrylama_restaurant_password")
        End If

        Return hlSettings
    End Function

    Public Function GetWebClient(settings As HungryLamaClientSettings) As WebClient

        ' This sets the protocol for the whole process, not only for this client, and it does so
        ' on every call.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim webclient = New WebClient
        webclient.Encoding = Encoding.UTF8

        Dim username As String = settings.username
        Dim password As String = settings.password

        ' The credentials are joined as user:password and Base64-encoded from ASCII bytes, so
        ' non-ASCII characters become question marks. For example, a and b give YTpi.
        Dim authInfo = username + ":" + password
        authInfo = Convert.ToBase64String(Encoding.ASCII.GetBytes(authInfo))
        webclient.Headers(HttpRequestHeader.Authorization) = "Basic " + authInfo

        Return webclient
    End Function

    ''' <summary>
    ''' Returns the download task without awaiting it, so network errors surface wherever it is
    ''' awaited.
    ''' </summary>
    Private Function GetOrdersAsync(settings As HungryLamaClientSettings) As Task(Of String)

        Dim webclient As WebClient = GetWebClient(settings)

        Dim orderUrl = settings.OrdersUrl


        ModuleLog.WriteLog("HungryLama call " + orderUrl)

        Return webclient.DownloadStringTaskAsync(orderUrl)

    End Function

    ''' <summary>
    ''' Builds the JSON by text replacement, and only text is escaped for JavaScript. The
    ''' changedDeliveryTime field exists only for confirmed_change_delivery_time; in the other
    ''' template its Replace finds nothing.
    ''' </summary>
    Private Function BuildStatusMsg(orderStatus As HungryLamaOrderStatusMessage)
        Dim msg = "{""id"":""@id"", ""status"":""@status"", ""key"":""@key"", ""text"":""@text""}"

        If orderStatus.status = HungryLamaOrderStatus.confirmed_change_delivery_time Then
            msg = "{""id"":""@id"", ""status"":""@status"", ""key"":""@key"", ""text"":""@text"", ""changedDeliveryTime"":""@changedDeliveryTime""}"
        End If

        msg = msg.Replace("@id", orderStatus.id)
        msg = msg.Replace("@status", orderStatus.status)
        msg = msg.Replace("@key", orderStatus.key)
        msg = msg.Replace("@text", Web.HttpUtility.JavaScriptStringEncode(orderStatus.text))
        msg = msg.Replace("@changedDeliveryTime", orderStatus.changedDeliveryTime)

        Return msg
    End Function
    ''' <summary>
    ''' Resolves the settings for the chosen mode and hands off to the private overload.
    ''' </summary>
    Public Function SendOrderStatus(sandbox As Boolean, order As HungryLamaOrderStatusMessage)
        Dim settings As HungryLamaClientSettings = GetConnectionSettings(sandbox)

        Return SendOrderStatus(settings, order)
    End Function


    Private Function SendOrderStatus(settings As HungryLamaClientSettings, orderStatus As HungryLamaOrderStatusMessage)
        Try

            ModuleLog.WriteLog("HungryLama POSAPI SetOrderStatus")

            Dim postData = BuildStatusMsg(orderStatus)

            ModuleLog.WriteLog(postData)

            Debug.Print("Send status ")
            Debug.Print(postData)

            Dim webclient As WebClient = GetWebClient(settings)

            webclient.Headers.Add(HttpRequestHeader.ContentType, "application/json;charset=UTF-8")

            ModuleLog.WriteLog("HungryLama POSAPI call " + settings.StatusUrl)
            ' OpenWrite sends with POST by default. The request completes when the stream is
            ' closed, and HTTP errors raised there land in the catch below.
            Dim stream = webclient.OpenWrite(settings.StatusUrl)

            Dim bytes = Encoding.UTF8.GetBytes(postData)

            stream.Write(bytes, 0, bytes.Length)
            stream.Close()

            ModuleLog.WriteLog("HungryLama POSAPI SetOrderStatus OK")

            ' Success and failure both return a German message string instead of throwing, so
            ' callers must read the text.
            Return "HungryLama erfolgreich informiert: " & postData

        Catch ex As Exception
            ModuleLog.WriteLog("HungryLama POSAPI SetOrderStatus FAILED " + ex.Message)
            Return "HungryLama konnte nicht informiert werden: " + ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Saves the response body to hungrylama_tmp.json in the working directory, replacing any
    ''' earlier one, and returns that name. An empty body yields Nothing, and download exceptions
    ''' reach the caller.
    ''' </summary>
    Public Async Function GetOrderAsFileAsync(sandbox As Boolean) As Task(Of String)
        Dim orderString As String = Await GetOrdersAsync(GetConnectionSettings(sandbox))

        If orderString <> "" Then
            File.WriteAllText("hungrylama_tmp.json", orderString)
            Return "hungrylama_tmp.json"

        End If
        Return Nothing

    End Function

End Class
