Imports MySql.Data.MySqlClient

Namespace IntraSell_DLL
''' <summary>
''' The vars table (Name, Wert). Every call reads the database; nothing is cached.
''' </summary>
Public Module FunctionsVars

    ''' <summary>Runs a command on conn, or on a connection of its own when conn is Nothing.</summary>
    Private Function Run(Of T)(sql As String, conn As MySqlConnection, fill As Action(Of MySqlCommand), work As Func(Of MySqlCommand, T)) As T
        Dim own As Boolean = conn Is Nothing
        If own Then conn = NewMySQLConn(GetConnString)
        Try
            If conn.State <> ConnectionState.Open Then conn.Open()
            Using cmd As New MySqlCommand(sql, conn)
                If fill IsNot Nothing Then fill(cmd)
                Return work(cmd)
            End Using
        Finally
            If own Then conn.Close()
        End Try
    End Function

    Public Function VarValue(name As String) As String
        Return VarValue_Default(name, Nothing)
    End Function

    ''' <summary>The var's Wert as text, or the default as text when the var is missing.</summary>
    Public Function VarValue_Default(name As String, defaultValue As Object, Optional conn As MySqlConnection = Nothing) As String
        Dim wert = Run(Of Object)("SELECT Wert FROM vars WHERE Name=@Name", conn,
                                  Sub(c) c.Parameters.AddWithValue("@Name", name),
                                  Function(c) c.ExecuteScalar())
        If IsNull(wert) Then wert = defaultValue
        Return If(wert Is Nothing, Nothing, CStr(wert))
    End Function

    ''' <summary>Updates the var, inserting it when it is missing.</summary>
    Public Sub SetVarValue(name As String, value As Object, Optional conn As MySqlConnection = Nothing)
        Dim fill As Action(Of MySqlCommand) = Sub(c)
                                                  c.Parameters.AddWithValue("@Name", name)
                                                  c.Parameters.AddWithValue("@Wert", If(value Is Nothing, Nothing, CStr(value)))
                                              End Sub
        Run(Of Integer)("UPDATE vars SET Wert=@Wert WHERE Name=@Name", conn, fill, Function(c) c.ExecuteNonQuery())
        Run(Of Integer)("INSERT INTO vars (Name, Wert) SELECT @Name, @Wert FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM vars WHERE Name=@Name)",
                        conn, fill, Function(c) c.ExecuteNonQuery())
    End Sub

    ''' <summary>The first column of the first row; Nothing when there is no row or it is NULL.</summary>
    Public Function FirstRow(sql As String) As Object
        Dim wert = Run(Of Object)(sql, Nothing, Nothing, Function(c) c.ExecuteScalar())
        Return If(IsNull(wert), Nothing, wert)
    End Function
End Module
End Namespace
