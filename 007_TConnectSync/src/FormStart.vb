' Main window of a sync tool that loads ordering-service plugins, shows incoming orders as pop-ups
' and import errors as warning windows, and can run as a second instance dedicated to the mjam
' plugin. FormStart_Load reads the stored connection string, opens the database, runs SQL upgrade
' files, loads the plugins and decides the instance mode, closing the connection at the end. Two
' timers then drive the work: TimerRefresh takes at most one pop-up and one error per tick from
' the public queues ListPopUps and ListErrors, and TimerFileImport asks each active plugin in
' ListPlugins to check for import files.
Imports BrameVik
Imports IntraSell_DLL.FunctionsVars
Imports IntraSell_DLL.FunctionsDB
Imports Newtonsoft.Json
Imports IntraSell_DLL

Public Class FormStart
    Inherits AbstractForm

    ''' <summary>
    ''' Queue of orders waiting for a pop-up, filled by other code and emptied from the front, one
    ''' entry per refresh tick.
    ''' </summary>
    Public ListPopUps As New List(Of ExternalOrder)

    ''' <summary>
    ''' Queue of import error texts, each shown and mailed once by CheckImportErrors, then removed.
    ''' </summary>
    Public ListErrors As New List(Of String)


    Dim lastPopUp As Object


    ''' <summary>
    ''' Store behind the connection string, the mjam_aktiv2 flag and the save button.
    ''' </summary>
    Dim settings As New IntraSell_DLL.ClassSettings()

    ''' <summary>
    ''' Only plugins that loaded without error are added, so both file checks skip any plugin whose
    ''' Lade threw.
    ''' </summary>
    Dim ListPlugins As New List(Of InterfaceSchnittstelle)
    Dim UserInteraction As New ImportAuftragListener

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Shows the oldest queued order and stamps the status label with the time, so the label shows
    ''' whether the timer still runs.
    ''' </summary>
    Sub CheckAndShowVorgang()
        Try
            LabelLastUIUpdate.Text = "UI Update um " + CStr(Now)
            LabelLastUIUpdate.ForeColor = Drawing.Color.Green

            If (ListPopUps.Count > 0) Then
                Dim vrg = ListPopUps.ElementAt(0).intraSellOrder
                Dim icon = ListPopUps.ElementAt(0).interfaceSchnittstelle.PopUpIcon()
                Dim quelle = vrg.Woher.ToLower()
                Dim zustellzeit = ""

                ' A missing delivery-time property only leaves zustellzeit empty, so the pop-up
                ' still shows the transport method.
                Try
                    zustellzeit = intrasell.vorgang.GetVorgangEigenschaft(vrg.Typ, CStr(vrg.Nummer), "Zustellzeit")
                Catch ex As Exception
                End Try

                PopUp.ShowPopUp(quelle, vrg.Woher, vrg.Typ, vrg.Nummer, vrg.TransportMethode & " " & zustellzeit, icon)
                ' Removed once its pop-up was asked for. ShowPopUp reports its own failures as
                ' Nothing; an order whose pop-up throws here is dropped below, so it cannot block the
                ' orders behind it.
                ListPopUps.RemoveAt(0)
            End If

        Catch ex As Exception
            ' On failure the label turns red with the message and the head entry is dropped, so
            ' one bad order is not retried on every tick.
            LabelLastUIUpdate.Text = ex.Message
            LabelLastUIUpdate.ForeColor = Drawing.Color.Red
            If ListPopUps.Count > 0 Then ListPopUps.RemoveAt(0)
        End Try
    End Sub

    ''' <summary>
    ''' Shows at most one error per call, in a new topmost warning window, then tries to mail it
    ''' with the company name in the subject.
    ''' </summary>
    Sub CheckImportErrors()

        If (ListErrors.Count > 0) Then
            Dim fehler As String = ListErrors.ElementAt(0)

            Dim achtungForm As New Achtung
            achtungForm.Show()
            achtungForm.ShowError("Import Fehler", fehler, Nothing)
            achtungForm.TopMost = True

            ' Removed before mailing, so a failed mail cannot cause the same error to be shown
            ' again.
            ListErrors.RemoveAt(0)

            Try
                Dim information = New TConnectSync.ServiceSMS.KundenNotifizierung() With {.EmailBetreff = VarValue("FIRMA") & " Import Fehler", .Nachricht = fehler}
                ErrorMailer.SendSync(information)
            Catch ex As Exception
            End Try

        End If
    End Sub


    Function GetConnString() As String
        Return settings.Read("intrasell_daten_2_ConnectionString")
    End Function

    ''' <summary>
    ''' Invoke runs the append on the UI thread, so log events may come from any thread. When the
    ''' box holds more than 10000 characters it keeps only the last 10000 minus the new line's
    ''' length; for example 10500 characters and a 50-character line keep 9950, giving 10000 after
    ''' the append.
    ''' </summary>
    Sub PushLog(logline As String)
        Try
            Me.txtLog.Invoke(Sub()
                                 If (Me.txtLog.Text.Length > 10000) Then
                                     Me.txtLog.Text = Strings.Right(Me.txtLog.Text, 10000 - logline.Length)
                                 End If

                                 Me.txtLog.AppendText(logline)
                             End Sub)
        Catch ex As Exception

        End Try

    End Sub


    Private Sub FormStart_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            Try

                Dim args As String() = Environment.GetCommandLineArgs()

                ' The enum name "mjam" is the same argument that LadeMjam2Instanz and the
                ' second-instance button pass to TConnectSync.exe, so a launched copy starts in
                ' standalone mode.
                Dim StandAlonePlugin As Boolean = args.Contains(Systems.mjam.ToString)

                IntraSell_DLL.ModuleLog.Init("tconnectsync.log")
                AddHandler IntraSell_DLL.ModuleLog.LogEvent, AddressOf PushLog

                BrameVik.ModuleLog.Log("FormStart_Load")
                LoadConfig()

                BrameVik.ModuleLog.Log("Config loaded")
                BrameVik.ModuleLog.Log("After new IntraSellConn")

                ' GetConnString reads the stored value directly, so the database opens even if
                ' LoadConfig failed and only logged.
                intrasell.Init(GetConnString())

                appPath = IO.Path.GetDirectoryName(Application.ExecutablePath) + "\"

                Try
                    BrameVik.ModuleLog.Log("ProcessAllSQLFilesStatic")
                    ClassDBUpgrade.ProcessAllSQLFilesStatic()
                    BrameVik.ModuleLog.Log("SQL Files loaded")
                Catch ex As Exception
                    BrameVik.ModuleLog.Log("SQL Files could not be loaded, because of " + ex.Message)
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End Try

                ParentBindingNavigator.Visible = False

                LadePlugins(StandAlonePlugin)
                LadeMjam2Instanz(StandAlonePlugin)

                UserInteraction.Init()

            Catch ex As Exception
                BrameVik.ModuleLog.Log("Exception during start " + ex.Message)
                BrameVik.ModuleLog.Log(ex.StackTrace)
                ModuleMessages.HandleAppError(ex)
            End Try

        Finally
            ' Runs even after a start-up failure; FileNOKChecks below comes after this, once the
            ' plugins are loaded.
            intrasell.CloseConn()
        End Try

        Try
            FileNOKChecks()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The seven tab plugins go through LadePlugin; UcMjam1 is loaded in both modes, and in
    ''' standalone mode StartMjam2Modus loads it a second time as instance 2.
    ''' </summary>
    Private Sub LadePlugins(IsMjamStandAlone As Boolean)

        LadePlugin(UcLieferservice1, TabPageLieferservice, IsMjamStandAlone)
        LadePlugin(UcLieferservice_POSAPI1, TabPageLieferservicePOSAPI, IsMjamStandAlone)
        LadePlugin(UcEssenservice1, TabPageES, IsMjamStandAlone)
        LadePlugin(UcVIP1, TabPageVIP, IsMjamStandAlone)
        LadePlugin(UcMaged1, TabPageMaged, IsMjamStandAlone)
        LadePlugin(UcAppSmart1, TabPageAppSmart, IsMjamStandAlone)
        LadePlugin(UcHungryLama1, TabPageHungryLama, IsMjamStandAlone)
        Try
            UcMjam1.Lade()
            ListPlugins.Add(UcMjam1)
        Catch ex As Exception
            BrameVik.ModuleLog.Log("Cannot load UcMjam1, because of " + ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' In standalone mode the plugin is not loaded, its tab is removed and it never enters
    ''' ListPlugins, so the timers never call it.
    ''' </summary>
    Sub LadePlugin(plugin As InterfaceSchnittstelle, tabPage As TabPage, IsMjamStandAlone As Boolean)
        Try

            If (IsMjamStandAlone = False) Then

                plugin.Lade()
                ListPlugins.Add(plugin)

            Else
                Try
                    Me.TabPageLieferservice.Controls.Remove(plugin)
                    Me.TabControlPlugins.TabPages.Remove(tabPage)
                Catch ex As Exception
                    ModuleMessages.HandleAppError(ex, "StartMjam2Modus")
                End Try

            End If

        Catch ex As Exception
            BrameVik.ModuleLog.Log("Cannot load " + plugin.ToString + ", because of " + ex.Message)
        End Try
    End Sub

    Private Sub LadeMjam2Instanz(isMjamStandAlone As Boolean)

        'Unterscheidung der Instanzen
        If (isMjamStandAlone) Then

            StartMjam2Modus()

        Else

            ' Only the normal instance checks this flag; if it is set, a second instance is
            ' launched whether or not the user chose to end the running ones.
            Dim mjamInstanz2IstAktiv = settings.ReadBoolean("mjam_aktiv2")

            If (mjamInstanz2IstAktiv) Then
                Dim result = MsgBox("TConnectSync ist bereits aktiv, möchten Sie es beenden?", MsgBoxStyle.YesNo)

                If (result = MsgBoxResult.Yes) Then
                    KillTConnectSync()
                End If

                Shell("TConnectSync.exe mjam", AppWinStyle.NormalFocus)
            End If
        End If


    End Sub


    Sub KillTConnectSync()
        ' WaitForExit blocks until each killed process has ended. A process that has already
        ' exited or cannot be killed raises one of the two caught exceptions and is skipped.
        Dim Process = Diagnostics.Process.GetProcessesByName("TConnectSync")

        For Each myProcess In Process

            ' This instance asks the question and starts the second one, so it does not end itself.
            If myProcess.Id = Diagnostics.Process.GetCurrentProcess().Id Then Continue For

            Try
                myProcess.Kill()
                myProcess.WaitForExit()

            Catch e As System.ComponentModel.Win32Exception
            Catch e2 As InvalidOperationException
            End Try

        Next
    End Sub


    ''' <summary>
    ''' A null stored value leaves everything unchanged. Otherwise the value is written into the
    ''' application config, My.Settings is reloaded so it sees the new value, and the same string
    ''' goes to the text box and ModuleGlobal.
    ''' </summary>
    Public Sub LoadConfig()


        Try

            BrameVik.ModuleLog.Log("LoadConfig")

            Dim tmpIntraSellConnectionString As Object = settings.Read("intrasell_daten_2_ConnectionString")

            If (IsNull(tmpIntraSellConnectionString)) Then
            Else

                Dim intrasellConnString As String = settings.Read("intrasell_daten_2_ConnectionString")

                AppConfigFileSettings.UpdateAppSettings("TConnectSync.My.MySettings.intrasell_daten_2ConnectionString", intrasellConnString)


                My.Settings.Reload()

                Me.TextBoxIntraSell.Text = intrasellConnString

                ModuleGlobal.SetConnection(intrasellConnString)


            End If

        Catch ex As Exception
            BrameVik.ModuleLog.Log("Cannot load config, because of " + ex.Message)
        End Try


    End Sub

    Private Sub ButtonSaveSettings_Click(sender As Object, e As EventArgs)
        Try

            ' Updates both the in-memory My.Settings and the persistent store; LoadConfig copies
            ' the stored value back into the app config on the next start.
            My.Settings.intrasell_daten_2ConnectionString = Me.TextBoxIntraSell.Text

            settings.Write("intrasell_daten_2_ConnectionString", Me.TextBoxIntraSell.Text)

        Catch ex As Exception

            BrameVik.ModuleLog.Log("Cannot save config, because of " + ex.Message)

            MsgBox(ex.Message)

        End Try


    End Sub

    Private Sub TimerRefresh_Tick(sender As Object, e As EventArgs) Handles TimerRefresh.Tick

        ' Pop-up first, then error, so each tick can show one of each.
        CheckAndShowVorgang()

        CheckImportErrors()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Shows a pop-up with fixed sample values and the VIP icon, so the pop-up display can be
        ' checked without a real order.
        PopUp.ShowPopUp("vip", "woher", "AR", "123", "zu Fuss", My.Resources.VIP)

    End Sub

    Private Sub FormStart_Verlassen() Handles Me.Verlassen

        Try
            ' The window is minimized instead of closed; only ButtonBeenden closes the form.
            Me.WindowState = FormWindowState.Minimized
        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, , True)
        End Try
    End Sub

    Private Sub ButtonBeenden_Click(sender As Object, e As EventArgs) Handles ButtonBeenden.Click
        Me.Close()
    End Sub

    Public Sub StartMjam2Modus()
        Try
            BrameVik.ModuleLog.Log("StartMjam2Modus")
            Me.Text = "MJAM MODUS " + Me.Text

            ' Set before Lade so the plugin loads as instance 2.
            UcMjam1.InstanzNr = 2

            TabPageMjam.Focus()
            TabControlPlugins.SelectedTab = TabPageMjam

            UcMjam1.Lade()
        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, "StartMjam2Modus")
        End Try
    End Sub

    Private Sub ButtonZweiteMjamInstanz_Click(sender As Object, e As EventArgs) Handles ButtonZweiteMjamInstanz.Click

        Shell("TConnectSync.exe mjam", AppWinStyle.NormalFocus)

    End Sub

    Private Sub TimerFileImport_Tick(sender As Object, e As EventArgs) Handles TimerFileImport.Tick
        FileImportChecks()
    End Sub

    Sub FileImportChecks()
        Try

            ' An exception from any plugin ends this pass for the plugins after it; they are tried
            ' again on the next tick.
            For Each plug As InterfaceSchnittstelle In ListPlugins

                If (plug.IsAktiv) Then
                    plug.FileImportCheck()
                End If

            Next
        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, , True)
        End Try
    End Sub


    ''' <summary>
    ''' Runs once at the end of start-up. Like FileImportChecks, it skips inactive plugins, and one
    ''' failure stops the loop.
    ''' </summary>
    Sub FileNOKChecks()
        Try

            For Each plug As InterfaceSchnittstelle In ListPlugins

                If (plug.IsAktiv) Then
                    plug.FileNOKCheck()
                End If

            Next
        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, , True)
        End Try
    End Sub

End Class
