Imports IntraSell_DLL
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>A throwaway database with the shipped schema, set as the program's connection.</summary>
Public Module TestDb
    Public Const Server As String = "server=localhost;user id=intrasell;password=intrasell;persistsecurityinfo=True"
    Public ReadOnly DbConnString As String = Server & ";database=intrasell_test"
    Private ready As Boolean

    Public Sub Exec(sql As String, Optional connString As String = Nothing)
        Using c As New MySql.Data.MySqlClient.MySqlConnection(If(connString, DbConnString))
            c.Open()
            Call New MySql.Data.MySqlClient.MySqlCommand(sql, c).ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Runs sql with its values as the parameters @p0, @p1, ...; the first column of the first row.</summary>
    Public Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using c As New MySql.Data.MySqlClient.MySqlConnection(DbConnString)
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(sql, c)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return New IntraSellVars().FirstRow(cmd)
        End Using
    End Function

    ''' <summary>The control of that name on the form.</summary>
    Public Function Ctl(Of T As Control)(parent As Control, name As String) As T
        Return CType(parent.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>Clicks a control as the user does (a check box toggles first).</summary>
    Public Sub Click(c As Control)
        c.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>FormStart's default instance, the one the importer hands its orders to.</summary>
    Public ReadOnly Property Main As TConnectSync.FormStart
        Get
            Dim project = GetType(TConnectSync.FormStart).Assembly.GetType("TConnectSync.My.MyProject")
            Dim forms = project.GetProperty("Forms", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
            Return CType(forms.GetType().GetProperty("FormStart").GetValue(forms), TConnectSync.FormStart)
        End Get
    End Property

    ''' <summary>The lines IntraSell_DLL's log gets while action runs.</summary>
    Public Function Logged(action As Action) As List(Of String)
        Dim log As New List(Of String)
        Dim handler As ModuleLog.LogEventEventHandler = Sub(line) log.Add(line)
        AddHandler ModuleLog.LogEvent, handler
        Try
            action()
        Finally
            RemoveHandler ModuleLog.LogEvent, handler
        End Try
        Return log
    End Function

    Public Sub Use()
        If Not ready Then
            Exec("DROP DATABASE IF EXISTS intrasell_test; CREATE DATABASE intrasell_test", Server)
            ready = True
        End If
        BrameVik.ModuleGlobal.SetConnection(DbConnString)
        ClassDBUpgrade.ProcessAllSQLFilesStatic()
    End Sub
End Module
