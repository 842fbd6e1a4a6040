Namespace IntraSell_DLL
Public Module ModuleMessages
    ''' <summary>
    ''' Logs the error and, unless silent, tells the user in a message box. Never throws.
    ''' </summary>
    Public Sub HandleAppError(ByVal ex As Exception, Optional ByVal source As String = Nothing, Optional ByVal silent As Boolean = False)
        Try
            WriteLog(If(source Is Nothing, "", source & ": ") & ex.Message)
            WriteLog(ex)
            If Not silent Then MsgBox(If(source Is Nothing, "", source & ": ") & ex.Message, MsgBoxStyle.Exclamation)
        Catch e As Exception
            Debug.Print("HandleAppError: " & e.Message)
        End Try
    End Sub
End Module
End Namespace
