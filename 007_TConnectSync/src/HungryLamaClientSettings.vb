''' <summary>
''' Credentials and endpoints that HungryLamaClient fills in and uses for each request.
''' </summary>
Public Class HungryLamaClientSettings
    Public Property username As String
    Public Property password As String
    Public Property OrdersUrl As String
    Public Property StatusUrl As String
End Class
