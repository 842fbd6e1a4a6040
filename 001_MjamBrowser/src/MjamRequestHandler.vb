' Decides for each browser resource request whether its response should be captured. URLs
' containing the filter text get a fresh MjamResourceRequestHandler that carries the shared
' converter. All other URLs get Nothing, so the browser handles them as usual.
Imports CefSharp
Imports CefSharp.Handler

Public Class MjamRequestHandler : Inherits RequestHandler

	Private filterJsonRequests As String
	Private _converter As TConnectSync.IConverter
	Sub New(filterJsonRequests As String, converter As TConnectSync.IConverter)
		Me.filterJsonRequests = filterJsonRequests
		Me.Converter = converter
	End Sub

	Property Converter As TConnectSync.IConverter
		Get
			Return _converter
		End Get
		Set(value As TConnectSync.IConverter)
			_converter = value
		End Set
	End Property


	Protected Overrides Function GetResourceRequestHandler(chromiumWebBrowser As IWebBrowser, browser As IBrowser, frame As IFrame, request As CefSharp.IRequest, isNavigation As Boolean, isDownload As Boolean, requestInitiator As String, ByRef disableDefaultHandling As Boolean) As IResourceRequestHandler
		Diagnostics.Debug.WriteLine("GetResourceRequestHandler for " & request.Url)

		If Skip(request.Url) Then Return Nothing
		' The URL is lowercased before the test, so the filter text must itself be lowercase; with
		' "deliveries", a URL containing "/Deliveries/" still matches.
		If request.Url.ToLower.Contains(filterJsonRequests) Then
			Return New MjamResourceRequestHandler With {.Converter = Converter}
		Else
			Return Nothing
		End If
	End Function

	Private Function Skip(url As String) As Boolean

		If url.Contains("google") Then Return True

		Return False
	End Function


End Class
