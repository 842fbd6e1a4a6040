''' <summary>Platform tab; its order pick-up follows in the platform tabs' issue.</summary>
Public Class ucLieferservice_POSAPI
    Inherits ucMaged
End Class
