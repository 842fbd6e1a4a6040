' Runs a queue of deferred work stored in the tasks table. AddTask inserts rows. Each call to
' ExecuteTasks takes the oldest due row, raises it as a command event through ExecuteTask, and
' deletes it. A busy flag stops runs from overlapping: on a single-client installation it is kept
' in memory, otherwise it is a per-host variable in the database. The module constructor sets up
' the connection and resets that variable.
Imports MySql.Data.MySqlClient
Imports IntraSell_DLL
Imports System.Data
Imports System.Net
Imports IntraSell_DLL.ModuleMessages


Public Module ModuleTasks
    Public VorgangAbschliessenBar As String = "VorgangAbschliessenBar"
    Public RequestCommand As String = "RequestCommand"
    Dim EXECUTION_IN_PROCESS As String
    Dim conn As MySqlConnection
    Dim IsSingleClientInstallation As Boolean = True
    Dim _ExecutionInProcess As Boolean = False

    ''' <summary>
    ''' Runs once, on first use of the module. Errors are reported, and the field defaults stay in
    ''' place.
    ''' </summary>
    Sub New()
        Try
            conn = NewMySQLConn(CurrentDB.ConnectionString)

            EXECUTION_IN_PROCESS = "EXECUTION_IN_PROCESS_" & Dns.GetHostName
            ' Resets this host's stored flag, so a True left over from an earlier run does not
            ' make ExecuteTasks stop as busy.
            SetVarValue(EXECUTION_IN_PROCESS, False, conn)

            ' The default string "true" converts to True, so the in-memory flag is used unless the
            ' variable says otherwise.
            IsSingleClientInstallation = VarValue_Default("SINGLE_CLIENT_INSTALLATION", "true")

        Catch ex As Exception
            HandleAppError(ex, "ModuleTasks.New")
        End Try
    End Sub

    Private Property ExecutionInProcessProperty
        Get
            If IsSingleClientInstallation Then
                Return _ExecutionInProcess
            Else
                ' The host-specific variable is read on every access, so all code using it sees
                ' the same state.
                Return IntraSell_DLL.FunctionsVars.VarValue_Default(EXECUTION_IN_PROCESS, False, conn)
            End If
        End Get
        Set(ByVal value)
            _ExecutionInProcess = value
            If Not IsSingleClientInstallation Then
                SetVarValue(EXECUTION_IN_PROCESS, CStr(value), conn)
            End If
        End Set
    End Property

    Sub ExecuteTasks(ByVal PcHatSignaturEinheit As Boolean)
        Try
            If ExecutionInProcessProperty Then
                WriteLog("ExecuteTasks bereits in Arbeit")
                Exit Sub
            End If

            ' Only a PC with a signature unit processes tasks. Other PCs clear the flag and
            ' return, leaving the queue untouched.
            If Not PcHatSignaturEinheit Then
                If ExecutionInProcessProperty Then ExecutionInProcessProperty = False
                Exit Sub
            End If

            ' Rows with no time, or a time already passed, are due. Only the first one, with the
            ' lowest Id, is executed per call.
            Dim cmd = New MySqlCommand("SELECT Id, `Task`, `Parameter` from tasks 
                                          WHERE EarliestTimeToRun is null or EarliestTimeToRun<=CURRENT_TIMESTAMP 
                                          ORDER BY Id")
            cmd.Connection = conn
            Dim dtZWS As DataTable = OpenRecordsetInMemory(cmd)

            Dim ExecutedTaskID = Nothing
            If dtZWS.Rows.Count > 0 Then
                Dim ID As Integer = dtZWS.Rows(0).Item("ID")
                Dim Task As String = dtZWS.Rows(0).Item("Task")
                Dim Parameter As String = dtZWS.Rows(0).Item("Parameter")

                ExecutionInProcessProperty = True
                WriteLog("Execute task: " & Task & " mit " & Parameter)
                Try
                    ExecutedTaskID = ExecuteTask(ID, Task, Parameter)
                Catch ex As Exception
                    WriteLog("Fehler in ExecuteTask (Single Task): " & ex.Message)
                    WriteLog(ex.StackTrace)
                    ' A failed task is still deleted below, so it is not retried on every later
                    ' call.
                    ExecutedTaskID = ID
                End Try

            End If

            Try
                ' When no task was due, ExecutedTaskID stays Nothing and DeleteTask does nothing.
                DeleteTask(ExecutedTaskID, conn)
            Finally
                ' A failed delete must not leave the flag set, or every later call stops as busy.
                ExecutionInProcessProperty = False
            End Try

        Catch ex As Exception
            WriteLog("Fehler in ExecuteTasks: " & ex.Message)
            WriteLog(ex.StackTrace)
        Finally
            ' The shared module connection is closed after every run.
            If conn IsNot Nothing Then conn.Close()
        End Try
    End Sub

    Sub DeleteTask(ByVal executedTaskID As Object, ByVal conn As MySqlConnection)
        If executedTaskID IsNot Nothing Then
            WriteLog("Delete task " & executedTaskID)
            Dim cmd As MySqlCommand = New MySqlCommand("delete from tasks where ID = @Id")
            cmd.Connection = conn
            cmd.Parameters.AddWithValue("Id", executedTaskID)
            cmd.ExecuteNonQuery()
        End If
    End Sub

    '<summary>
    ' Funktion braucht die ID der Task zur Löschung
    '</Summary>
    Private Function ExecuteTask(ID As Integer, task As String, parameters As String) As Integer
        ' Parameters have the form Typ-Nummer: "RE-1042" gives Typ "RE" and Nummer "1042". Any
        ' text after a second dash is dropped.
        If task = VorgangAbschliessenBar Then
            If parameters.Contains("-") Then
                Dim Typ = parameters.Split("-")(0)
                Dim Nummer = parameters.Split("-")(1)

                RequestCommandDirekt(New IntraSellVorgangCommand With {
                                     .command = IntraSellCommands.abschliessen,
                                     .Typ = Typ,
                                     .Nummer = Nummer})
                Return ID
            End If

        ElseIf task = RequestCommand Then
            RequestCommandDirekt(CommandSerializer.Deserialize(parameters))
            Return ID

        End If

        ' Unknown tasks and parameters without a dash also return the ID, so they leave the queue
        ' without effect.
        Return ID
    End Function

    Sub AddTask(ByVal task As String, ByVal parameters As String, Optional zeitpunktDerAusfuehrung As Date = Nothing)
        WriteLog("AddTask " & task & " - " & parameters)
        ' Uses its own connection, opened and closed within this call, instead of the module's
        ' shared one.
        Dim conn = NewMySQLConn(CurrentDB.ConnectionString)
        Try
            conn.Open()
            Dim cmd As MySqlCommand = New MySqlCommand("insert into tasks (`Task`, `Parameter`, `EarliestTimeToRun`) values (@Task, @Parameter, @EarliestTimeToRun)")
            cmd.Connection = conn
            cmd.Parameters.AddWithValue("Task", task)
            cmd.Parameters.AddWithValue("Parameter", parameters)
            cmd.Parameters.AddWithValue("EarliestTimeToRun", zeitpunktDerAusfuehrung)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Insert errors are reported here and not rethrown, so the caller cannot tell that the
            ' task was not queued.
            HandleAppError(ex, "AddTask")
        Finally
            If conn IsNot Nothing Then
                conn.Close()
            End If
        End Try
    End Sub

End Module
