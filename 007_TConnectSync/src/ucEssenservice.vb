''' <summary>Platform tab; its order pick-up follows in the platform tabs' issue.</summary>
Public Class ucEssenservice
    Inherits ucMaged
End Class
