' A settings and import control for one mjam instance, keyed by InstanzNr, feeds order XML files
' into ExtractVorgangTConnect. Lade must run after InstanzNr is set. It loads the saved settings
' into the controls, creates the in/ok/nok folders, and restarts the MjamBrowser helper if the
' restaurant-partner option is on. FileImportCheck polls the "in" folder and hands at most one XML
' file per call to LoadFile. The checkbox and Save button write the settings back, and
' FileNOKCheck hands the same "in" folder to NOKHandler.
Imports System.ComponentModel
Imports System.IO
Imports IntraSell_DLL
Imports BrameVik.ModuleLog
Imports IntraSell_DLL.ModuleMessages
Imports Newtonsoft
Imports TConnectSync.ExtractVorgangTConnect

Public Class ucMjam : Implements InterfaceSchnittstelle

    ''' <summary>
    ''' Every key is the base name with InstanzNr appended, e.g. "mjam_in" with InstanzNr "2" gives
    ''' "mjam_in2", so several instances can keep separate settings in the same store.
    ''' </summary>
    Dim settings As New ClassSettings
    ''' <summary>
    ''' This one extractor serves both the watcher handler and the polling path, and both pass Me
    ''' and the system name "mjam".
    ''' </summary>
    Dim ExtractVorgangTConnect As New ExtractVorgangTConnect()

    Public Property InstanzNr As String Implements InterfaceSchnittstelle.InstanzNr
    Public Function PopUpIcon() As Bitmap Implements InterfaceSchnittstelle.PopUpIcon
        Return My.Resources.mjam_logo
    End Function

    Public Function IsAktiv() As Boolean Implements InterfaceSchnittstelle.IsAktiv
        ' The value is written as CStr of a Boolean in CheckBoxMjam_Click, so it holds "True" or
        ' "False" and CBool parses it back.
        Return CBool(settings.Read("mjam_aktiv" & InstanzNr))
    End Function
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Public Sub Lade() Implements InterfaceSchnittstelle.Lade
        Try
            ' The child control gets the instance number before anything loads, so its settings
            ' keys match this instance.
            MjamStart1.InstanzNr = InstanzNr

            WriteLog("LADE Mjam" & InstanzNr)

            ' LoadConfig must run first because it sets cbAktivRestaurantPartner from the
            ' settings, and StartRestaurantPartner reads that checkbox. In the other order, the
            ' decision would use the checkbox's previous state.
            LoadConfig()
            StartRestaurantPartner()
        Catch ex As Exception
            Log("Fehler in ucMjam:LoadConfig" & InstanzNr)
            Log(ex)
        End Try
    End Sub

    Public Sub StartRestaurantPartner()

        If cbAktivRestaurantPartner.Checked = True Then
            Log("Start MjamBrowser\MjamBrowser.exe" & InstanzNr)
            ' Any running copies are killed first, so calling Lade again, for example from the
            ' checkbox click, restarts the helper instead of adding a second copy.
            KillMjamBrowser()
            ' The relative path is resolved against the current working directory (joined with the
            ' platform's separator: Mono starts no program from a backslash path).
            Shell(Path.Combine("MjamBrowser", "MjamBrowser.exe"), AppWinStyle.NormalFocus)

        End If


    End Sub

    Public Sub KillMjamBrowser()

        ' GetProcessesByName takes the process name without the ".exe" extension.
        Dim aProcessArray As Process() = Process.GetProcessesByName("MjamBrowser")
        Dim p As Process
        For Each p In aProcessArray
            Try
                ' Each process's errors are caught separately, so one failure does not stop the
                ' loop from killing the rest. WaitForExit blocks until the process is gone, before
                ' Shell starts a new one.
                p.Kill()
                p.WaitForExit()
            Catch win32Exception As Win32Exception
                ' process was terminating or can't be terminated - deal with it
                HandleAppError(win32Exception, NameOf(KillMjamBrowser))

            Catch invalidOperationException As InvalidOperationException
                ' process has already exited - might be able to let this one go
                HandleAppError(invalidOperationException, NameOf(KillMjamBrowser))
            End Try


        Next

    End Sub

    Public Sub LoadConfig()

        Try
            WriteLog("LadeConfig" & InstanzNr)
            Dim mjam_in As String = settings.Read("mjam_in" & InstanzNr)

            CheckBoxMjam.Checked = settings.ReadBoolean("mjam_aktiv" & InstanzNr)
            MjamUsername.Text = settings.Read("mjam_username" & InstanzNr)
            MjamPassword.Text = settings.Read("mjam_passwort" & InstanzNr)

            ' The folders and the textbox are only set up when the "in" setting exists. Otherwise
            ' TextBoxFolderIn keeps its current text.
            If mjam_in IsNot Nothing Then
                If Not Directory.Exists(mjam_in) Then
                    Directory.CreateDirectory(mjam_in)
                End If

                ' Only the whole "in" folder is swapped, e.g. "c:\intrasell\in\" becomes "c:\intrasell\ok\"
                ' here and "c:\intrasell\nok\" below.
                If Not Directory.Exists(ModuleDOS.ReplaceInFolder(mjam_in, "ok")) Then
                    Directory.CreateDirectory(ModuleDOS.ReplaceInFolder(mjam_in, "ok"))
                End If

                If Not Directory.Exists(ModuleDOS.ReplaceInFolder(mjam_in, "nok")) Then
                    Directory.CreateDirectory(ModuleDOS.ReplaceInFolder(mjam_in, "nok"))
                End If


                TextBoxFolderIn.Text = settings.Read("mjam_in" & InstanzNr)
            End If

            ' A missing or non-numeric value leaves TextBoxTage unchanged.
            If IsNumeric(settings.Read("mjam_tage" & InstanzNr)) Then
                TextBoxTage.Text = settings.Read("mjam_tage" & InstanzNr)
            End If

            cbAktivRestaurantPartner.Checked = settings.ReadBoolean("mjam_aktiv_restaurant_partner" & InstanzNr)

        Catch ex As Exception
            Log("Fehler in ucMjam:LoadConfig" & InstanzNr)
            Log(ex)
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' mjam_aktiv is not written here; CheckBoxMjam_Click saves it immediately. A non-numeric day
    ''' count is skipped, so the stored value stays as it was.
    ''' </summary>
    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click

        Try
            settings.Write("mjam_in" & InstanzNr, TextBoxFolderIn.Text)
            settings.Write("mjam_username" & InstanzNr, MjamUsername.Text)
            settings.Write("mjam_passwort" & InstanzNr, MjamPassword.Text)


            If IsNumeric(TextBoxTage.Text) Then
                settings.Write("mjam_tage" & InstanzNr, TextBoxTage.Text)
            End If
            settings.Write("mjam_aktiv_restaurant_partner" & InstanzNr, CStr(cbAktivRestaurantPartner.Checked))

        Catch ex As Exception
            Log("Fehler in ucMjam:ButtonSave_Click")
            Log(ex)
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub FileSystemWatcher1_Changed(sender As Object, e As FileSystemEventArgs)

        Try
            WriteLog("Mjam Neue Datei: " & e.FullPath)
            ' Events that arrive while the import checkbox is off are logged and otherwise
            ' ignored.
            If CheckBoxMjam.Checked = True Then


                WriteLog("Mjam Neue Datei wird verarbeitet: " & e.FullPath)

                Dim strFile As String = e.FullPath
                ' The file may already be gone when the event is handled, so it is checked again
                ' before loading. A failure inside LoadFile is only logged and does not reach the
                ' outer MsgBox.
                If (File.Exists(strFile)) Then
                    Try
                        ExtractVorgangTConnect.LoadFile(strFile, Systems.mjam.ToString, Me, True)
                    Catch ex As Exception
                        WriteLog(ex)
                    End Try

                End If
            End If
        Catch ex As Exception
            Log("Fehler in ucMjam:FileSystemWatcher1_Changed")
            Log(ex)
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub ButtonLoad_Click(sender As Object, e As EventArgs)

        Try


            ' The target is built by plain string concatenation, so TextBoxFolderIn must end with
            ' a path separator, e.g. "c:\intrasell\in\" gives "c:\intrasell\in\1122488574.xml".
            File.Copy("data\lieferservice\in\test\1122488574.xml", TextBoxFolderIn.Text & "1122488574.xml")

        Catch ex As Exception
            WriteLog(ex)
        End Try

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs)

        Try


            File.Copy("data\lieferservice\in\test\1122488575.xml", TextBoxFolderIn.Text & "1122488575.xml")

        Catch ex As Exception
            WriteLog(ex)
        End Try

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs)

        Try


            File.Copy("data\lieferservice\in\test\sample1.xml", TextBoxFolderIn.Text & "sample1.xml")

        Catch ex As Exception
            WriteLog(ex)
        End Try

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs)

        Try


            File.Copy("data\lieferservice\in\order0001.xml", TextBoxFolderIn.Text & "order0001.xml")

        Catch ex As Exception
            WriteLog(ex)
        End Try

    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs)

        Try


            File.Copy("data\lieferservice\in\order0002.xml", TextBoxFolderIn.Text & "order0002.xml")

        Catch ex As Exception
            WriteLog(ex)
        End Try

    End Sub

    Private Sub TimerFileImport_Tick(sender As Object, e As EventArgs)
        FileImportCheck()
    End Sub

    Public Sub FileImportCheck() Implements InterfaceSchnittstelle.FileImportCheck
        Try

            If CheckBoxMjam.Checked = True Then
                ' The label records the time of the last poll in green. Gray means polling is off,
                ' and red shows the last exception.
                LabelLastCheck.Text = " um " & Now()
                LabelLastCheck.ForeColor = Color.Green


                Dim mjam_in As String = settings.Read("mjam_in" & InstanzNr)


                Dim arrfiles = ModuleDOS.ListFilesInFolder(mjam_in, False, "xml")

                ' A folder with nothing to list may yield Nothing, which is skipped.
                If arrfiles IsNot Nothing Then
                    For Each strFile In arrfiles
                        If (File.Exists(strFile)) Then
                            Try
                                ExtractVorgangTConnect.LoadFile(strFile, Systems.mjam.ToString, Me, True)
                            Catch ex As Exception
                                WriteLog(ex)
                            End Try

                        End If

                        ' Only the first listed file is processed per call, whether or not it
                        ' loaded. The remaining files are picked up on later calls, one per call.
                        Exit For

                    Next
                End If

            Else
                LabelLastCheck.Text = "Keine File Prüfungen"
                LabelLastCheck.ForeColor = Color.Gray
            End If
        Catch ex As Exception
            WriteLog(ex)
            LabelLastCheck.Text = "Fehler " & ex.Message
            LabelLastCheck.ForeColor = Color.Red
        End Try

    End Sub

    Private Sub CheckBoxMjam_Click(sender As Object, e As EventArgs) Handles CheckBoxMjam.Click
        Try
            ' The Click event fires after the CheckBox has toggled, so Checked already holds the
            ' new state that is logged and stored.
            WriteLog("mjam_aktiv is " & CheckBoxMjam.Checked)

            settings.Write("mjam_aktiv" & InstanzNr, CStr(CheckBoxMjam.Checked))


            If CheckBoxMjam.Checked = True Then
                ' Turning the import on also sets that variable to "true". Turning it off leaves
                ' the variable as it was.
                FunctionsVars.SetVarValue("Online Bestellungen Lieferservice.at_autostart", "true")
            End If

            ' Lade reloads the configuration and, if the partner option is set, restarts
            ' MjamBrowser.
            Lade()
        Catch ex As Exception
            Log("Fehler in ucMjam:CheckBoxLieferservice_Click")
            Log(ex)
            ModuleMessages.HandleAppError(ex)
        End Try

    End Sub

    Private Sub LinkLabelMjamOnline_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelMjamOnline.LinkClicked

        Try
            Process.Start("https://pos.9cookies.com/login")

        Catch ex As Exception
            HandleAppError(ex)
        End Try

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            Process.Start("https://web.eu.restaurant-partners.com")

        Catch ex As Exception
            HandleAppError(ex)
        End Try
    End Sub

    Public Sub FileNOKCheck() Implements InterfaceSchnittstelle.FileNOKCheck

        ' The handler receives the "in" folder as currently saved in the settings, not the textbox
        ' text, so unsaved edits have no effect here.
        Dim FileHandler As New NOKHandler(settings.Read("mjam_in" & InstanzNr))
        FileHandler.FileNOKCheck()
    End Sub
End Class
