Namespace IntraSell_DLL
Public Class LizenzCheck
    Public Const LIZENZ_OK = "LIZENZ_OK"
    Public Const LIZENZ_ABGELAUFEN = "LIZENZ_ABGELAUFEN"
    Public Const LIZENZ_UNGUELTIG = "LIZENZ_UNGUELTIG"
    Public Gueltig As Boolean
    Public Ergebnis As String
    Public Lizenzkey As String
    Public UID As String
    Public MonatlicheGebuehr As Decimal
    Public Firma As String
    Public GueltigSeit As Date
    Public GueltigBis As Date

    ''' <summary>
    ''' Builds a flat JSON object by plain string concatenation, writing each field as
    ''' "name":"value" and joining the pairs with ", ".
    ''' </summary>
    Public Function ToJson() As String
        Dim str As String
        ' Every value, including the Boolean, Decimal and Date fields, is written as a quoted
        ' string through VB's implicit conversion, so Gueltig becomes "True" or "False" and the
        ' number and date text follow the current culture.
        str = """" & "Ergebnis" & """" & ":" & """" & Ergebnis & """"
        str = str & ", " & """" & "Gueltig" & """" & ":" & """" & Gueltig & """"
        str = str & ", " & """" & "Lizenzkey" & """" & ":" & """" & Lizenzkey & """"
        str = str & ", " & """" & "UID" & """" & ":" & """" & UID & """"
        str = str & ", " & """" & "MonatlicheGebuehr" & """" & ":" & """" & MonatlicheGebuehr & """"
        str = str & ", " & """" & "Firma" & """" & ":" & """" & Firma & """"
        str = str & ", " & """" & "GueltigSeit" & """" & ":" & """" & GueltigSeit & """"
        str = str & ", " & """" & "GueltigBis" & """" & ":" & """" & GueltigBis & """"
        ' The braces are added only here, so str holds just the comma-separated pairs.
        Return "{" & str & "}"
    End Function
End Class
End Namespace
