Namespace IntraSell_DLL
''' <summary>
''' The program's log file. Each line gets a time stamp, is appended to the file named in Init and
''' raised as LogEvent with its line break. Safe to call from any thread.
''' </summary>
Public Module ModuleLog
    Private logFile As String
    Private ReadOnly lock As New Object

    Public Event LogEvent(ByVal logline As String)

    Public Sub Init(ByVal fileName As String)
        logFile = fileName
    End Sub

    Public Sub WriteLog(ByVal line As String)
        Dim text As String = Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & line & vbCrLf
        SyncLock lock
            Try
                If logFile IsNot Nothing Then IO.File.AppendAllText(logFile, text)
            Catch ex As Exception
                Debug.Print("WriteLog: " & ex.Message)
            End Try
        End SyncLock
        RaiseEvent LogEvent(text)
    End Sub

    Public Sub WriteLog(ByVal ex As Exception)
        WriteLog("Exception: " & ex.Message & vbCrLf & ex.StackTrace)
    End Sub
End Module
End Namespace
