Imports MySql.Data.MySqlClient

Namespace IntraSell_DLL
''' <summary>
''' The program-wide connection that IntraSellConn.Init sets, and small database helpers.
''' </summary>
Public Module FunctionsDB
    Private _currentDB As MySqlConnection
    Private _connString As String
    ''' <summary>The program's folder, set at start.</summary>
    Public appPath As String = ""

    Friend Sub SetCurrentDB(conn As MySqlConnection, connString As String)
        _currentDB = conn
        _connString = connString
    End Sub

    Public ReadOnly Property CurrentDB As MySqlConnection
        Get
            Return _currentDB
        End Get
    End Property

    Public ReadOnly Property GetConnString As String
        Get
            Return _connString
        End Get
    End Property

    Public Function IsNull(value As Object) As Boolean
        Return value Is Nothing OrElse TypeOf value Is DBNull
    End Function

    ''' <summary>A new connection; the caller opens it.</summary>
    Public Function NewMySQLConn(connString As String) As MySqlConnection
        Return New MySqlConnection(connString)
    End Function

    ''' <summary>Opens the command's connection when it is closed and leaves it open.</summary>
    Public Function OpenRecordsetInMemory(cmd As MySqlCommand) As DataTable
        If cmd.Connection.State <> ConnectionState.Open Then cmd.Connection.Open()
        Dim dt As New DataTable
        Using reader = cmd.ExecuteReader()
            dt.Load(reader)
        End Using
        Return dt
    End Function
End Module
End Namespace
