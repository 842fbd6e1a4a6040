' Holds the shared IntraSell connection and routes commands in one of two ways. They go straight
' to listeners of CommandRequestEvent, or through the tasks table, where ModuleTasks.ExecuteTasks
' later deserializes them and raises the event. Connection strings are saved to the settings and
' also applied to the shared connection.
Imports System.Windows.Forms
Imports IntraSell_DLL

Public Module ModuleGlobal
    '================================================================================================================
    Public intrasell As IntraSellConn = New IntraSellConn
    Public Event CommandRequestEvent(ByVal cmd As IntraSellCommand)
    '================================================================================================================
    Public Sub SetConnection(ByVal connString As String)
        My.Settings.intrasell_daten_2_ConnectionString = connString
        intrasell.Init(connString)
        ' An open connection keeps its current string; only a closed one takes the new value.
        If intrasell.MySQLConn.State <> ConnectionState.Open Then
            intrasell.MySQLConn.ConnectionString = connString
        End If
    End Sub

    Public Sub ResetConnection(ByVal connString As String, Optional ByVal closeOpenConnection As Boolean = False)
        My.Settings.intrasell_daten_2_ConnectionString = connString
        intrasell.Init(connString)
        ' Closing first lets the new string be applied by the check below.
        If closeOpenConnection Then intrasell.MySQLConn.Close()
        If intrasell.MySQLConn.State <> ConnectionState.Open Then
            intrasell.MySQLConn.ConnectionString = connString
        End If
    End Sub

    Public Sub RequestCommandDirekt(ByVal cmd As IntraSellCommand)
        RaiseEvent CommandRequestEvent(cmd)
    End Sub

    Public Sub RequestCommand(ByVal cmd As IntraSellCommand)
        ' Nothing is passed here, which for a Date parameter is its default value, not a database
        ' null.
        AddTask(ModuleTasks.RequestCommand, cmd.Serialize, Nothing)
    End Sub

    Public Sub RequestCommandMitZeitpunktDerAusfuehrung(ByVal cmd As IntraSellCommand, zeitpunktDerAusfuehrung As Date)
        AddTask(ModuleTasks.RequestCommand, cmd.Serialize, zeitpunktDerAusfuehrung)
    End Sub

    '================================================================================================================
End Module
