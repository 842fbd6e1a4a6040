' Shows a topmost notification window for an order from an external system, or for an error from
' one, and lets the user act on it. The shared ShowPopUp builds and shows the window, first
' flagging orders whose embedded delivery time is more than two hours away. The Load handler then
' fills the labels, restores checkbox states from stored settings and, unless RequestCommands is
' off, sends new, print and close commands for the order through ModuleGlobal. The delivery-time
' buttons send an info command and may close the order and the window. Checkbox clicks write their
' state back to the settings that Load reads, and a timer repeats the sound while the window is
' visible.
Imports IntraSell_DLL
Imports System.Text.RegularExpressions

Public Class PopUp
    Public Property ExtSystem As String
    Public Property Nummer As String
    Public Property Typ As String
    Public Property Zustellzeit As String
    ''' <summary>
    ''' Shared by every instance and used by Load as the picture box background; only ShowError sets
    ''' it, so later order popups keep showing the last error logo.
    ''' </summary>
    Public Shared extSystemLogo As Object

    ''' <summary>
    ''' True by default so order popups send their commands on Load; ShowError turns it off.
    ''' </summary>
    Public Property RequestCommands As Boolean = True
    Dim SoundPlayer As New SoundPlayer(Me)
    ''' <summary>
    ''' Returns the shown window, or Nothing if building or showing it throws. The system name and
    ''' order id are joined into one label text. TransportMethode is both the delivery-time label
    ''' and the input for the delay check.
    ''' </summary>
    Public Shared Function ShowPopUp(ExtSystem As String, ExtSystemOrderId As String, Typ As String, Nummer As String, TransportMethode As String, ExtSystemImage As Image, Optional RequestCommands As Boolean = True) As PopUp
        Try
            'lets create our PopUp
            Dim tmpPop As New PopUp With {
                .RequestCommands = RequestCommands,
                .ControlBox = False,
                .ExtSystem = ExtSystem + " order: " + ExtSystemOrderId,
                .Typ = Typ,
                .Nummer = Nummer,
                .Zustellzeit = TransportMethode,
                .TopMost = True
            }

            tmpPop.PictureBoxSystem.Image = ExtSystemImage

            'check if delayed?
            CheckDelayedDelivery(tmpPop, TransportMethode)

            ' The delay check runs before Show, so the warning label is settled before Load and
            ' the first paint.
            tmpPop.Show()
            Return tmpPop

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Any failure, including a time that cannot be parsed, is swallowed and leaves the label as
    ''' the designer set it.
    ''' </summary>
    Private Shared Sub CheckDelayedDelivery(pop As PopUp, transportMethode As String)

        Try
            ' Every digit group is optional, so bare separators also match; DateTime.Parse, which
            ' uses the current culture, then throws and the catch below ends the check.
            Dim rgx As New Regex("([0-9]*\.[0-9]*\.[0-9]* [0-9]*:[0-9]*:[0-9]*)")
            Dim result = rgx.Match(transportMethode)
            If result.Success Then
                Console.WriteLine("RESULT: [{0}]", result.Value)
                ' Now you can parse it using DateTime.Parse.
                Dim dt = DateTime.Parse(result.Value)
                Dim diff = dt - DateTime.Now

                ' Example: a time 3 hours ahead gives +3 and shows the label with its preset text.
                ' A time 3 hours past gives -3 and swaps in the old-order text. Anything within ±2
                ' hours hides the label.
                If diff.TotalHours > 2 Then
                    pop.LabelWarningSpaeter.Visible = True
                Else
                    If diff.TotalHours < -2 Then
                        pop.LabelWarningSpaeter.Text = "Achtung: Alte Bestellung!"
                        pop.LabelWarningSpaeter.Visible = True
                    Else
                        pop.LabelWarningSpaeter.Visible = False
                    End If

                End If
            End If

        Catch e As Exception
            'nothing to do here
        End Try
    End Sub

    ''' <summary>
    ''' Returns a new PopUp built by ShowPopUp instead of showing this instance; only this
    ''' instance's RequestCommands flag is changed.
    ''' </summary>
    Public Function ShowPopUp2(ExtSystem As String, ExtSystemOrderId As String, Typ As String, Nummer As String, TransportMethode As String, ExtSystemImage As Image, Optional RequestCommands As Boolean = True) As PopUp
        Try
            Me.RequestCommands = RequestCommands
            Return ShowPopUp(ExtSystem, ExtSystemOrderId, Typ, Nummer, TransportMethode, ExtSystemImage, RequestCommands)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Sub PopUp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'Set Labels
            PictureBoxSystem.BackgroundImage = extSystemLogo
            LabelSystem.Text = ExtSystem
            LabelTypNummer.Text = Typ + "-" + Nummer
            LabelZustellzeit.Text = Zustellzeit

            ' Checkbox states mirror stored settings, with the second argument as the default when
            ' a setting is absent.
            cbPopUpSofortSchliessen.Checked = FunctionsVars.VarValue_Default("POPUP_AUTOMATISCH_SCHLIESSEN", True)
            cbPRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN.Checked = FunctionsVars.VarValue_Default("PRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN", False)

            cbSofortAbschliessenNachZeit.Checked = FunctionsVars.VarValue_Default("ONLINE_ORDERS_SOFORT_ABSCHLIESSEN_NACH_ZEIT", True)

            ' Commands are sent when the window loads, which happens on Show, not when the popup
            ' is constructed.
            If RequestCommands Then
                'inform system that there is a new order
                RequestCommandsNow()
            End If

            cbBeep.Checked = FunctionsVars.VarValue_Default("POPUP_BEEP", True)
        Catch ex As Exception
            HandleAppError(ex, "PopUp_Load", True)
        End Try

        'BONG
        Try
            If cbBeep.Checked Then
                SoundPlayer.SoundPlay(2, 400, False)
            End If
        Catch ex As Exception
            HandleAppError(ex, "PopUp_Load", True)
        End Try

    End Sub

    ''' <summary>
    ''' Sends "neu" first, then print and close only if their settings are on. The matching
    ''' checkboxes are updated so the window shows what was actually sent.
    ''' </summary>
    Public Sub RequestCommandsNow()
        ModuleGlobal.RequestCommand(New IntraSellVorgangCommand With {.command = IntraSellCommands.neu, .Typ = Typ, .Nummer = Nummer})

        ' The default is given as the string "true", which is converted to Boolean on assignment.
        Dim sofortDRUCKEN As Boolean = FunctionsVars.VarValue_Default("ONLINE_ORDERS_SOFORT_DRUCKEN", "true")
        cbSofortDruck.Checked = sofortDRUCKEN
        If sofortDRUCKEN Then
            ModuleGlobal.RequestCommand(New IntraSellVorgangCommand With {.command = IntraSellCommands.print, .Typ = Typ, .Nummer = Nummer})
        End If

        Dim sofortABSCHLIESSEN As Boolean = FunctionsVars.VarValue_Default("ONLINE_ORDERS_SOFORT_ABSCHLIESSEN", False)
        cbSofortAbschliessen.Checked = sofortABSCHLIESSEN
        If sofortABSCHLIESSEN Then
            ModuleGlobal.RequestCommand(New IntraSellVorgangCommand With {.command = IntraSellCommands.abschliessen, .Typ = Typ, .Nummer = Nummer})
        End If
    End Sub

    ''' <summary>
    ''' Close-after-time path, run after a delivery time is chosen.
    ''' </summary>
    Public Sub RequestCommandsAbschliessenNachZeit()
        Dim sofortABSCHLIESSEN As Boolean = FunctionsVars.VarValue_Default("ONLINE_ORDERS_SOFORT_ABSCHLIESSEN", False)
        cbSofortAbschliessen.Checked = sofortABSCHLIESSEN
        ' If immediate closing is on, RequestCommandsNow already handled closing, so nothing more
        ' is sent here.
        If sofortABSCHLIESSEN Then Return
        Dim sofortABSCHLIESSENnachZeit As Boolean = FunctionsVars.VarValue_Default("ONLINE_ORDERS_SOFORT_ABSCHLIESSEN_NACH_ZEIT", True)
        cbSofortAbschliessenNachZeit.Checked = sofortABSCHLIESSENnachZeit
        If sofortABSCHLIESSENnachZeit Then
            ModuleGlobal.RequestCommand(New IntraSellVorgangCommand With {.command = IntraSellCommands.abschliessen, .Typ = Typ, .Nummer = Nummer})
        End If
    End Sub

    Private Sub ButtonAnsehen_Click(sender As Object, e As EventArgs) Handles ButtonAnsehen.Click
        ModuleGlobal.RequestCommand(New IntraSellVorgangCommand With {.command = IntraSellCommands.open, .Typ = Typ, .Nummer = Nummer})
    End Sub

    Private Sub ButtonAbbrechen_Click(sender As Object, e As EventArgs) Handles ButtonAbbrechen.Click
        ' Disposing the timer stops the repeating sound; FormClosing disposes it too, covering
        ' closes that do not come through this button.
        TimerSound.Dispose()
        Me.Close()
    End Sub

    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        ModuleGlobal.RequestCommand(New IntraSellVorgangCommand With {.command = IntraSellCommands.print, .Typ = Typ, .Nummer = Nummer})
    End Sub

    Private Sub Button15Min_Click(sender As Object, e As EventArgs) Handles Button15Min.Click
        ' Each time button disables itself so the same time cannot be sent twice; the other
        ' buttons stay usable.
        Button15Min.Enabled = False
        Information("15")
    End Sub

    Private Sub Button30Min_Click(sender As Object, e As EventArgs) Handles Button30Min.Click
        Button30Min.Enabled = False
        Information("30")
    End Sub

    Private Sub Button45Min_Click(sender As Object, e As EventArgs) Handles Button45Min.Click
        Button45Min.Enabled = False
        Information("45")
    End Sub

    Private Sub Button60_Click(sender As Object, e As EventArgs) Handles Button60.Click
        Button60.Enabled = False
        Information("60")
    End Sub

    Private Sub Button90_Click(sender As Object, e As EventArgs) Handles Button90.Click
        Button90.Enabled = False
        Information("90")
    End Sub

    Private Sub Button2Std_Click(sender As Object, e As EventArgs) Handles Button2Std.Click
        Button2Std.Enabled = False
        ' This button sends the text "nach Wunsch" rather than a minute count.
        Information("nach Wunsch")
    End Sub

    ''' <summary>
    ''' Sends the chosen delivery time directly, then runs the close-after-time logic. Closing the
    ''' window depends on the stored auto-close setting, which the checkbox click keeps current.
    ''' </summary>
    Private Sub Information(infoCMD As String)
        Try
            RequestCommandDirekt(New IntraSellVorgangInfoCommand With {.command = IntraSellCommands.info, .Typ = Typ, .Nummer = Nummer, .Info = infoCMD})
            RequestCommandsAbschliessenNachZeit()
            ' Re-enabled once a time has been sent, so the user can dismiss the window when
            ' auto-close is off.
            ButtonAbbrechen.Enabled = True
            If FunctionsVars.VarValue_Default("POPUP_AUTOMATISCH_SCHLIESSEN", True) Then
                Me.Close()
            End If
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    ''' <summary>
    ''' Builds an order-less popup. Typ and Nummer stay Nothing, so the type/number label shows just
    ''' "-". View and print are disabled because there is no order to open. Errors while showing are
    ''' ignored.
    ''' </summary>
    Public Shared Sub ShowError(extSystem As String, ExtSystemOrderId As String, ErrorMsg As String, ExtSystemImage As Bitmap)
        Try
            'lets create our PopUp
            ' An error has no order, so Load sends no commands.
            Dim pop As New PopUp With {
                .ExtSystem = extSystem + " order: " + ExtSystemOrderId,
                .RequestCommands = False
            }
            pop.DisableActions()
            pop.TopMost = True
            ' Set before Show so Load places this image as the background.
            extSystemLogo = ExtSystemImage
            pop.TopMost = True
            pop.Show()
        Catch ex As Exception
            'nothing to do
        End Try
    End Sub

    Sub DisableActions()
        ButtonAnsehen.Enabled = False
        ButtonPrint.Enabled = False
    End Sub

    ''' <summary>
    ''' Handles Click rather than CheckedChanged: Click comes from user interaction, not from Load
    ''' setting Checked in code, so loading the window never writes settings back.
    ''' </summary>
    Private Sub cbSofortDruck_Click(sender As Object, e As EventArgs) Handles cbSofortDruck.Click
        Try
            FunctionsVars.SetVarValue("ONLINE_ORDERS_SOFORT_DRUCKEN", cbSofortDruck.Checked)
        Catch ex As Exception
            HandleAppError(ex, "cbSofortDruck_Click", True)
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the sound on every tick while beeping is enabled.
    ''' </summary>
    Private Sub TimerSound_Tick(sender As Object, e As EventArgs) Handles TimerSound.Tick
        Try
            If cbBeep.Checked Then
                ' A hidden popup stays silent even though its timer is still running.
                If Not Visible Then Exit Sub
                SoundPlayer.SoundPlay(1, 0, True)
            End If
        Catch ex As Exception
            HandleAppError(ex, "TimerSound_Tick", True)
        End Try
    End Sub

    Private Sub PopUp_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        TimerSound.Dispose()
    End Sub

    ''' <summary>
    ''' Despite its name this handles Click, so like the other checkbox handlers it only persists
    ''' user changes.
    ''' </summary>
    Private Sub cbSofortAbschliessen_CheckedChanged(sender As Object, e As EventArgs) Handles cbSofortAbschliessen.Click
        Try
            FunctionsVars.SetVarValue("ONLINE_ORDERS_SOFORT_ABSCHLIESSEN", cbSofortAbschliessen.Checked)
        Catch ex As Exception
            HandleAppError(ex, "cbSofortAbschliessen_CheckedChanged", True)
        End Try

    End Sub
    Private Sub cbSofortAbschliessenNachZeit_CheckedChanged(sender As Object, e As EventArgs) Handles cbSofortAbschliessenNachZeit.Click
        Try
            FunctionsVars.SetVarValue("ONLINE_ORDERS_SOFORT_ABSCHLIESSEN_NACH_ZEIT", cbSofortAbschliessenNachZeit.Checked)
        Catch ex As Exception
            HandleAppError(ex, "cbSofortAbschliessenNachZeit_CheckedChanged", True)
        End Try
    End Sub

    Private Sub cbPopUpSofortSchliessen_Click(sender As Object, e As EventArgs) Handles cbPopUpSofortSchliessen.Click
        Try
            FunctionsVars.SetVarValue("POPUP_AUTOMATISCH_SCHLIESSEN", cbPopUpSofortSchliessen.Checked)
        Catch ex As Exception
            HandleAppError(ex, "cbPopUpSofortSchliessen_Click", True)
        End Try
    End Sub

    Private Sub cbPRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN_Click(sender As Object, e As EventArgs) Handles cbPRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN.Click
        Try
            FunctionsVars.SetVarValue("PRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN", cbPRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN.Checked)
        Catch ex As Exception
            HandleAppError(ex, "cbPRINT_ZWEITE_RECHNUNG_FUER_ZUSTELLUNGEN_Click", True)
        End Try
    End Sub

    Private Sub cbBeep_Click(sender As Object, e As EventArgs) Handles cbBeep.Click
        Try
            FunctionsVars.SetVarValue("POPUP_BEEP", cbBeep.Checked)
        Catch ex As Exception
            HandleAppError(ex, "cbBeep_Click", True)
        End Try

    End Sub
End Class
