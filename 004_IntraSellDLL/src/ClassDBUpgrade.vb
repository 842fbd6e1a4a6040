Imports MySql.Data.MySqlClient

Namespace IntraSell_DLL
''' <summary>
''' Brings the database up to date with the SQL files in the sql folder beside the program, in the
''' order of their names. The files are idempotent, so every start may run them again.
''' </summary>
Public Class ClassDBUpgrade
    Public Shared Function SqlFolder() As String
        Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sql")
    End Function

    ''' <summary>Runs every file; throws when a file fails.</summary>
    Public Shared Sub ProcessAllSQLFilesStatic()
        Dim files = ModuleDOS.ListFilesInFolder(SqlFolder(), False, "sql")
        If files Is Nothing Then Throw New IO.DirectoryNotFoundException(SqlFolder())
        Using conn As New MySqlConnection(GetConnString)
            conn.Open()
            For Each file In files.OrderBy(Function(f) f)
                WriteLog("DB upgrade: " & IO.Path.GetFileName(file))
                Dim script As New MySqlScript(conn, IO.File.ReadAllText(file))
                script.Execute()
            Next
        End Using
    End Sub
End Class
End Namespace
