''' <summary>Platform tab; its order pick-up follows in the platform tabs' issue.</summary>
Public Class ucAppSmart
    Inherits ucMaged
End Class
