' Forwards delivery-time info and status changes for an order to the external ordering system the
' order came from. Init opens the IntraSellVorgang with the database connection string and
' subscribes CommandRequestHandler to CommandRequestEvent. The handler lets through only info and
' status commands and passes each to HandleInfoCommand or HandleStatusCommand. Both read the
' order's woher value and record the raw command as an order property. They then strip the
' "<system>:orderid:" prefix to get the external order id and call that system's client.
Imports IntraSell_DLL
Imports BrameVik.ModuleGlobal
Imports BrameVik

Public Class ImportAuftragListener

    Private vorgang As New IntraSellVorgang

    ''' <summary>
    ''' Shared by all instances, so only the first Init in the process subscribes the handler; a
    ''' second subscription would deliver every command twice.
    ''' </summary>
    Private Shared InitDone As Boolean = False

    ''' <summary>
    ''' Call this before commands are raised; until then no handler is attached and commands go
    ''' unseen.
    ''' </summary>
    Public Sub Init()
        If InitDone Then Exit Sub
        vorgang.Init(FunctionsDB.GetConnString)
        AddHandler CommandRequestEvent, AddressOf CommandRequestHandler
        InitDone = True
    End Sub

    Public Sub CommandRequestHandler(ByVal cmd As IntraSellCommand)
        Try
            IntraSell_DLL.ModuleLog.WriteLog("CommandRequestHandler cmd: " & cmd.Serialize)
            ' Both the runtime type and the command value must match; the empty Then branches let
            ' matching commands fall through to dispatch.
            If TypeOf (cmd) Is IntraSellVorgangInfoCommand Or TypeOf (cmd) Is IntraSellVorgangStatusCommand Then
            Else
                Exit Sub
            End If
            If cmd.command = IntraSellCommands.VorgangInfo Or cmd.command = IntraSellCommands.VorgangStatus Then
            Else
                Exit Sub
            End If
            If TypeOf (cmd) Is IntraSellVorgangInfoCommand Then
                HandleInfoCommand(CType(cmd, IntraSellVorgangInfoCommand))
            End If

            If TypeOf (cmd) Is IntraSellVorgangStatusCommand Then
                HandleStatusCommand(CType(cmd, IntraSellVorgangStatusCommand))
            End If

        Catch ex As Exception
            ' Errors are logged and swallowed here, so a failing lookup or outbound call never
            ' propagates back to whoever raised the event.
            IntraSell_DLL.ModuleLog.WriteLog("CommandRequestHandler Fehler: " & ex.Message)
            IntraSell_DLL.ModuleLog.WriteLog(ex)
        End Try
    End Sub
    Private Sub HandleInfoCommand(ByVal cmd As IntraSellVorgangInfoCommand)
        ' Doubling single quotes keeps Nummer and Typ inside the SQL literals, e.g. O'Neil becomes
        ' O''Neil.
        Dim q As String = "Select woher from buchVorgang where Nummer='" & Replace(cmd.Nummer, "'", "''") & "' and Typ='" & Replace(cmd.Typ, "'", "''") & "'"
        Dim woher As String = CStr(FunctionsVars.FirstRow(q))
        ' When the lookup yields Nothing, nothing is recorded and no external system is contacted.
        If woher IsNot Nothing Then vorgang.SetVorgangEigenschaft(cmd.Typ, cmd.Nummer, "TConnectSync:CommandRequestHandler", cmd.Serialize)
        Dim response As String = Nothing
        Dim responseorigin As String = Nothing
        ' The origin is the text before the first colon, e.g. "hungrylama:orderid:123" gives
        ' "hungrylama", and the Replace below leaves "123" as the order id.
        If woher IsNot Nothing Then responseorigin = woher.Split(":"c)(0)
        If woher IsNot Nothing Then
            ' Branches are tested in order with Contains, so the first system whose prefix appears
            ' anywhere in woher wins.
            If woher.Contains(Systems.tconnect.ToString & ":orderid:") Then
                woher = woher.Replace(Systems.tconnect.ToString & ":orderid:", "")
                LieferserviceConfirm.SendOrderStatus(woher, cmd.Info)
            ElseIf woher.Contains(Systems.tconnectposapi.ToString & ":orderid:") Then
                woher = woher.Replace(Systems.tconnectposapi.ToString & ":orderid:", "")

                Dim lifconf As New LieferservicePOSAPIConfirm
                lifconf.SendOrderZustellzeit(woher, cmd.Info)

            ElseIf woher.Contains(Systems.hungrylama.ToString & ":orderid:") Then
                woher = woher.Replace(Systems.hungrylama.ToString & ":orderid:", "")
                Dim lifconf As New HungryLamaConfirm
                response = CStr(lifconf.SendOrderZustellzeit(woher, cmd.Info))
            ElseIf woher.Contains(Systems.VIP.ToString & ":orderid:") Then
                woher = woher.Replace(Systems.VIP.ToString & ":orderid:", "")
                ' VIP and appsmart receive the info text with a fixed status of "NEU".
                VIPClient.SendOrderStatus(woher, cmd.Info, "NEU")
            ElseIf woher.Contains(Systems.appsmart.ToString & ":orderid:") Then
                woher = woher.Replace(Systems.appsmart.ToString & ":orderid:", "")
                AppSmartClient.SendOrderStatus(woher, cmd.Info, "NEU")
            End If
            ' Only the HungryLama branch assigns response, so only its reply is stored, keyed by
            ' the origin system name.
            If (Not response Is Nothing) Then
                vorgang.SetVorgangEigenschaft(cmd.Typ, cmd.Nummer, responseorigin, response)
            End If
        End If
    End Sub
    Private Sub HandleStatusCommand(ByVal cmd As IntraSellVorgangStatusCommand)
        Dim q As String = "Select woher from buchVorgang where Nummer='" & Replace(cmd.Nummer, "'", "''") & "' and Typ='" & Replace(cmd.Typ, "'", "''") & "'"
        Dim woher As String = CStr(FunctionsVars.FirstRow(q))
        If woher IsNot Nothing Then vorgang.SetVorgangEigenschaft(cmd.Typ, cmd.Nummer, "TConnectSync:CommandRequestHandler", cmd.Serialize)
        ' Built for every status command but used only by the HungryLama branch.
        Dim VorgangInBearbeitung As New VorgangInBearbeitung(cmd.Typ, cmd.Nummer)
        Dim responseorigin As String = Nothing
        If woher IsNot Nothing Then responseorigin = woher.Split(":"c)(0)
        If cmd.command.ToString.ToLower.Equals((IntraSellCommands.VorgangStatus).ToString.ToLower) Then
            If woher IsNot Nothing Then
                If woher.Contains(Systems.tconnect.ToString & ":orderid:") Then
                    ' Lieferservice confirm schon durch prgMain
                ElseIf woher.Contains(Systems.tconnectposapi.ToString & ":orderid:") Then
                    woher = woher.Replace(Systems.tconnectposapi.ToString & ":orderid:", "")
                    Dim lifconf As New LieferservicePOSAPIConfirm
                    lifconf.SendOrderStatus(woher, cmd.Status)
                ElseIf woher.Contains(Systems.hungrylama.ToString & ":orderid:") Then
                    woher = woher.Replace(Systems.hungrylama.ToString & ":orderid:", "")
                    Dim lifconf As New HungryLamaConfirm
                    lifconf.SendOrderStatus(VorgangInBearbeitung, woher, cmd.Status)

                ElseIf woher.Contains(Systems.VIP.ToString & ":orderid:") Then
                    woher = woher.Replace(Systems.VIP.ToString & ":orderid:", "")
                    ' For status updates VIP and appsmart get "0" where info commands pass the
                    ' info text.
                    VIPClient.SendOrderStatus(woher, "0", cmd.Status)
                ElseIf woher.Contains(Systems.appsmart.ToString & ":orderid:") Then
                    woher = woher.Replace(Systems.appsmart.ToString & ":orderid:", "")
                    AppSmartClient.SendOrderStatus(woher, "0", cmd.Status)
                End If

            End If
        End If


    End Sub


End Class
