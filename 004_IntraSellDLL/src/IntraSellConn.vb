Imports MySql.Data.MySqlClient

Namespace IntraSell_DLL
''' <summary>
''' The program's connection to the IntraSell database with its helpers for vars and orders.
''' </summary>
Public Class IntraSellConn
    Public MySQLConn As MySqlConnection
    Public vars As New IntraSellVars
    Public vorgang As New IntraSellVorgang

    ''' <summary>Sets the connection string; may be called again, an open connection stays open.</summary>
    Public Sub Init(ByVal connString As String)
        Dim builder As New MySqlConnectionStringBuilder(If(connString, "")) With {.PersistSecurityInfo = True}
        If MySQLConn Is Nothing Then MySQLConn = New MySqlConnection
        If MySQLConn.State <> ConnectionState.Open Then MySQLConn.ConnectionString = builder.ConnectionString
        SetCurrentDB(MySQLConn, builder.ConnectionString)
        vorgang.Init(builder.ConnectionString)
    End Sub

    Public Sub CloseConn()
        If MySQLConn IsNot Nothing Then MySQLConn.Close()
    End Sub
End Class

Public Class IntraSellVars
    ''' <summary>First column of the first row on the command's connection; Nothing when there is no row.</summary>
    Public Function FirstRow(ByVal cmd As MySqlCommand) As Object
        Dim opened As Boolean = cmd.Connection.State <> ConnectionState.Open
        If opened Then cmd.Connection.Open()
        Try
            Dim value = cmd.ExecuteScalar()
            Return If(IsNull(value), Nothing, value)
        Finally
            If opened Then cmd.Connection.Close()
        End Try
    End Function

    ''' <summary>The next free number in column of table (max + 1, 1 on an empty table).</summary>
    Public Function NextId(ByVal table As String, ByVal column As String, ByVal where As String, ByVal ersteNummerEins As Boolean) As Integer
        Dim sql = "SELECT MAX(`" & column & "`) FROM `" & table & "`" & If(String.IsNullOrEmpty(where), "", " WHERE " & where)
        Dim max = FunctionsVars.FirstRow(sql)
        Return If(max Is Nothing, If(ersteNummerEins, 1, 0), CInt(max) + 1)
    End Function
End Class

''' <summary>Named properties of an order in buchvorgaengeeigenschaften (Typ, Nummer, Name, Wert).</summary>
Public Class IntraSellVorgang
    Private connString As String

    Public Sub Init(ByVal connString As String)
        Me.connString = connString
    End Sub

    Public Function GetVorgangEigenschaft(ByVal Typ As String, ByVal Nummer As String, ByVal name As String) As String
        Using conn As New MySqlConnection(connString)
            conn.Open()
            Dim cmd As New MySqlCommand("SELECT Wert FROM buchvorgaengeeigenschaften WHERE Typ=@Typ AND Nummer=@Nummer AND Name=@Name", conn)
            cmd.Parameters.AddWithValue("@Typ", Typ)
            cmd.Parameters.AddWithValue("@Nummer", Nummer)
            cmd.Parameters.AddWithValue("@Name", name)
            Dim value = cmd.ExecuteScalar()
            Return If(IsNull(value), Nothing, CStr(value))
        End Using
    End Function

    Public Sub SetVorgangEigenschaft(ByVal Typ As String, ByVal Nummer As String, ByVal name As String, ByVal value As String)
        Using conn As New MySqlConnection(connString)
            conn.Open()
            Dim cmd As New MySqlCommand("INSERT INTO buchvorgaengeeigenschaften (Typ, Nummer, Name, Wert) VALUES (@Typ, @Nummer, @Name, @Wert) " &
                                        "ON DUPLICATE KEY UPDATE Wert=VALUES(Wert)", conn)
            cmd.Parameters.AddWithValue("@Typ", Typ)
            cmd.Parameters.AddWithValue("@Nummer", Nummer)
            cmd.Parameters.AddWithValue("@Name", name)
            cmd.Parameters.AddWithValue("@Wert", value)
            cmd.ExecuteNonQuery()
        End Using
    End Sub
End Class

''' <summary>The order a platform call is about.</summary>
Public Class VorgangInBearbeitung
    Public Typ As String
    Public Nummer As String

    Public Sub New(ByVal Typ As String, ByVal Nummer As String)
        Me.Typ = Typ
        Me.Nummer = Nummer
    End Sub
End Class

''' <summary>An e-mail carried by a command.</summary>
Public Class Email
End Class
End Namespace
