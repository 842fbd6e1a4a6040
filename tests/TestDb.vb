Imports IntraSell_DLL
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>A throwaway database with the shipped schema, set as the program's connection.</summary>
Public Module TestDb
    Public Const Server As String = "server=localhost;user id=intrasell;password=intrasell;persistsecurityinfo=True"
    Public ReadOnly DbConnString As String = Server & ";database=intrasell_test"
    Public Conn As New IntraSellConn
    Private ready As Boolean

    Public Sub Exec(sql As String, Optional connString As String = Nothing)
        Using c As New MySql.Data.MySqlClient.MySqlConnection(If(connString, DbConnString))
            c.Open()
            Call New MySql.Data.MySqlClient.MySqlCommand(sql, c).ExecuteNonQuery()
        End Using
    End Sub

    Public Sub Use()
        If Not ready Then
            Exec("DROP DATABASE IF EXISTS intrasell_test; CREATE DATABASE intrasell_test", Server)
            ready = True
        End If
        Conn.Init(DbConnString)
        ClassDBUpgrade.ProcessAllSQLFilesStatic()
    End Sub
End Module
