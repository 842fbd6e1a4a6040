' Captures the body of a matched response and hands it to the converter. When the response starts,
' a TestJsonFilter is registered in FilterManager under the request identifier. When loading
' completes, the same key retrieves and removes that filter. The collected bytes are then written
' to a JSON file in the working directory, and the converter runs on that file.
Imports CefSharp
Imports CefSharp.Handler
Imports System.Text
Imports TConnectSync
Imports BrameVik
Imports IntraSell_DLL

Public Class MjamResourceRequestHandler : Inherits ResourceRequestHandler


	Private _converter As TConnectSync.IConverter
	Public Sub New()
	End Sub


	Public Property Converter As TConnectSync.IConverter
		Get
			Return _converter
		End Get
		Set(value As TConnectSync.IConverter)
			_converter = value
		End Set
	End Property

	Protected Overrides Function GetResourceResponseFilter(browserControl As IWebBrowser, browser As IBrowser, frame As IFrame, request As IRequest, response As IResponse) As IResponseFilter

		Return FilterManager.CreateFilter(request.Identifier.ToString)
	End Function


	Protected Overrides Sub OnResourceLoadComplete(chromiumWebBrowser As IWebBrowser, browser As IBrowser, frame As IFrame, request As IRequest, response As IResponse, status As UrlRequestStatus, receivedContentLength As Long)
		Try
			Dim filter As TestJsonFilter = FilterManager.GetFilter(request.Identifier.ToString)
			' Requests whose filter was never created or was already removed end here.
			If filter Is Nothing Then Return
			FilterManager.RemoveFilter(request.Identifier.ToString)
			' Bodies of five bytes or fewer produce no file and no conversion.
			If filter.DataAll.Count > 5 Then
				Dim file = "deliveries_" & request.Identifier.ToString & ".json"
				Dim sJson = Encoding.UTF8.GetString(filter.DataAll.ToArray)
				System.IO.File.WriteAllText(file, sJson)
				IntraSell_DLL.ModuleLog.WriteLog("Convert file " & file)

				Me.Converter.Convert("c:\mjam\in", file, False)


			End If
		Catch ex As Exception
			ModuleMessages.HandleAppError(ex, NameOf(OnResourceLoadComplete), True)

		End Try
	End Sub

End Class
