' Contract giving a browser its start URL, request handler and an integer filter setting.
Imports CefSharp
Imports CefSharp.Handler
Imports IntraSell_DLL
Imports BrameVik
Imports TConnectSync

Public Interface IWorker
	Function GetLoginURL() As String
	Function GetRequestHandler() As IRequestHandler

	Sub SetFilterTage(v As Integer)
End Interface
