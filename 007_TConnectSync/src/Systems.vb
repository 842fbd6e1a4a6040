''' <summary>The platforms orders come from; the names are written into buchvorgang.Woher.</summary>
Public Enum Systems
    mjam
    tconnect
    tconnectposapi
    hungrylama
    VIP
    appsmart
End Enum
