' Starts a local MySQL server through its startup batch file and throws when that file is missing.
Imports IntraSell_DLL

Public Module ModuleSetupMySQL
    Private Const SETUP_DRIVE As String = "C:\"
    Public Const MYSQL_PROCESS_NAME As String = SETUP_DRIVE & "MySQL Server 5.1\startup.bat"

    Sub StartMySQLServer()
        If IO.File.Exists(MYSQL_PROCESS_NAME) Then
            ' Runs hidden and waits at most 30 milliseconds, so the server may still be starting
            ' when this returns.
            Shell(MYSQL_PROCESS_NAME, AppWinStyle.Hide, True, 30)
        Else
            Dim exText As String = String.Format("MySQL Server ist nicht installiert", MYSQL_PROCESS_NAME)
            Throw New Exception(exText)
        End If
    End Sub

End Module
