' Sends this application's log output to the shared IntraSell log, which Init sets up with the
' file name sync.log.
Imports System.Security.Permissions
Imports IntraSell_DLL


Public Module ModuleLog
    Public Sub Init()
        IntraSell_DLL.ModuleLog.Init("sync.log")
    End Sub

    Public Sub Log(ByRef logLine As String)
        IntraSell_DLL.ModuleLog.WriteLog(logLine)
    End Sub

    Sub Log(ByRef ex As Exception)
        ' Exceptions also go to the debug output, message first, then stack trace.
        Debug.Print("Exception: " & ex.Message)
        Debug.Print("Exception Stack: " & ex.StackTrace)
        IntraSell_DLL.ModuleLog.WriteLog("Exception: " & ex.Message)
        IntraSell_DLL.ModuleLog.WriteLog("Exception Stack: " & ex.StackTrace)
    End Sub


End Module
