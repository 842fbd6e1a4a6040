Imports CefSharp
Imports CefSharp.Handler
Imports TConnectSync

Public Class MjamPortalRestarantWorker : Implements IWorker
	''' <summary>
	''' Returned unchanged as the login URL; its query string holds a fixed date range that
	''' SetFilterTage does not alter.
	''' </summary>
	Dim MJAM_LOGIN_URL As String = "https://mjam.portal.restaurant/orders/?from=2021-05-19&to=2021-05-19&billableFilterState=ALL"
	Private converter As New ClassEssenserviceToLieferservice


	Function GetLoginURL() As String Implements IWorker.GetLoginURL
		Return MJAM_LOGIN_URL
	End Function

	''' <summary>
	''' The day count is only passed on to the converter; nothing in this class reads it back.
	''' </summary>
	Public Sub SetFilterTage(tage As Integer) Implements IWorker.SetFilterTage
		converter.FilterTage = tage
	End Sub

	''' <summary>
	''' Each call builds a new handler and worker, so separate calls share no state through this
	''' method.
	''' </summary>
	Function GetRequestHandler() As IRequestHandler Implements IWorker.GetRequestHandler
		' Responses whose URL contains "orders" go to OrderOpenWorker, which only logs the
		' file name.
		Return New MjamRequestHandler("orders", New OrderOpenWorker)
	End Function
End Class
