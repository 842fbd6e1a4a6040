Imports System.Net
Imports System.Text.RegularExpressions

Namespace CefSharp.WinForms
    ''' <summary>
    ''' Stand-in for CefSharp's browser control (the engine is not to be had here): it fetches the page
    ''' over plain HTTP, then every resource the page names (src="…", href="…"), and for each drives
    ''' what the engine does: RequestHandler.GetResourceRequestHandler, then GetResourceResponseFilter,
    ''' Filter with the body in chunks and a last call without data, then OnResourceLoadComplete.
    ''' Nothing is rendered. The appSettings entry "CefSharp.HostMap" (host=base URL;…) sends a host's
    ''' requests to a local server, e.g. web.eu.restaurant-partners.com=http://127.0.0.1:8765/mjam;
    ''' the handlers still see the original URL.
    ''' </summary>
    Public Class ChromiumWebBrowser
        Inherits Control
        Implements IWebBrowser, IBrowser, IFrame

        Private Shared letzteId As Long
        Public Property RequestHandler As IRequestHandler
        Public ReadOnly Property Address As String

        Public Sub New(address As String)
            Me.Address = address
        End Sub

        ''' <summary>The browser starts loading its address once it exists, off the UI thread.</summary>
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            Task.Run(Sub() Load(Address))
        End Sub

        ''' <summary>Loads url and the resources it names; returns when all are done.</summary>
        Public Sub Load(url As String)
            Dim seite = Lade(url, True)
            If seite Is Nothing Then Return
            For Each m As Match In Regex.Matches(seite, "(?:src|href)=""([^""]+)""")
                Lade(New Uri(New Uri(url), m.Groups(1).Value).ToString(), False)
            Next
        End Sub

        Private Function Lade(url As String, isNavigation As Boolean) As String
            Dim request As New Anfrage With {.Url = url, .Identifier = CULng(Threading.Interlocked.Increment(letzteId))}
            Dim response As New Antwort
            Dim disableDefaultHandling As Boolean
            Dim handler = RequestHandler?.GetResourceRequestHandler(Me, Me, Me, request, isNavigation, False, "", disableDefaultHandling)
            Dim daten As Byte() = {}
            Dim status = UrlRequestStatus.Success
            Try
                Using client As New WebClient
                    daten = client.DownloadData(Umgeleitet(url))
                End Using
            Catch ex As WebException
                status = UrlRequestStatus.Failed
            End Try
            If handler IsNot Nothing Then
                Dim filter = handler.GetResourceResponseFilter(Me, Me, Me, request, response)
                If filter IsNot Nothing AndAlso filter.InitFilter() Then
                    Dim gelesen, geschrieben As Long
                    For start = 0 To daten.Length - 1 Step 4096
                        filter.Filter(New IO.MemoryStream(daten, start, Math.Min(4096, daten.Length - start)), gelesen, New IO.MemoryStream(), geschrieben)
                    Next
                    filter.Filter(Nothing, gelesen, New IO.MemoryStream(), geschrieben)
                End If
                handler.OnResourceLoadComplete(Me, Me, Me, request, response, status, daten.Length)
            End If
            Return If(status = UrlRequestStatus.Success, System.Text.Encoding.UTF8.GetString(daten), Nothing)
        End Function

        Private Shared Function Umgeleitet(url As String) As String
            Dim uri As New Uri(url)
            For Each eintrag In If(System.Configuration.ConfigurationManager.AppSettings("CefSharp.HostMap"), "").Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim teile = eintrag.Split({"="c}, 2)
                If teile(0).Trim() = uri.Host Then Return teile(1).Trim().TrimEnd("/"c) & uri.PathAndQuery
            Next
            Return url
        End Function

        Private Class Anfrage
            Implements IRequest
            Public Property Url As String Implements IRequest.Url
            Public Property Identifier As ULong Implements IRequest.Identifier
        End Class

        Private Class Antwort
            Implements IResponse
        End Class
    End Class
End Namespace
