''' <summary>VIP tab: VIP order XML files in the in-folder are imported (Systems.VIP); confirmations go through VIPClient (vip_api_url).</summary>
Public Class ucVIP
    Inherits ucLieferservice

    Protected Overrides ReadOnly Property System As Systems
        Get
            Return Systems.VIP
        End Get
    End Property

    Protected Overrides ReadOnly Property ClientKeys As String()
        Get
            Return {"vip_api_url"}
        End Get
    End Property

    Public Overrides Function PopUpIcon() As Bitmap
        Return My.Resources.VIP
    End Function
End Class
