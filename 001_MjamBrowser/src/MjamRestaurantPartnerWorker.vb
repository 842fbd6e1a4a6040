' Supplies the restaurant-partner orders page as start URL and one converter instance, shared by
' SetFilterTage and every request handler this worker creates.
Imports CefSharp
Imports CefSharp.Handler
Imports TConnectSync

Public Class MjamRestaurantPartnerWorker : Implements IWorker
	Dim MJAM_LOGIN_URL As String = "https://web.eu.restaurant-partners.com/orders"
	Private converter As New ClassEssenserviceToLieferservice


	Function GetLoginURL() As String Implements IWorker.GetLoginURL
		Return MJAM_LOGIN_URL
	End Function

	Public Sub SetFilterTage(tage As Integer) Implements IWorker.SetFilterTage
		converter.FilterTage = tage
	End Sub

	Function GetRequestHandler() As IRequestHandler Implements IWorker.GetRequestHandler


		' Only requests whose URL contains "deliveries" are captured.
		Return New MjamRequestHandler("deliveries", converter)
	End Function

End Class
