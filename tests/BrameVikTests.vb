Imports BrameVik
Imports IntraSell_DLL
Imports Xunit

''' <summary>
''' xUnit builds a new instance for every test, so this constructor runs before each one: it selects
''' the test database and empties the task queue, the vars and the address tables, so queued
''' commands and settings from one test never reach the next.
''' </summary>
Public Class BrameVikTests
    ''' <summary>
    ''' Collects every command raised through ModuleGlobal.CommandRequestEvent while Receive or a
    ''' test's own handler is attached; it starts empty in each test.
    ''' </summary>
    Private ReadOnly received As New List(Of IntraSellCommand)

    Public Sub New()
        TestDb.Use()
        ' The backquotes are needed because the table name contains a hyphen; the four statements
        ' go to the database as one semicolon-separated string.
        TestDb.Exec("DELETE FROM tasks; DELETE FROM vars; DELETE FROM ofadressen; DELETE FROM `ofadressen-settings`")
    End Sub

    Private Sub Receive(cmd As IntraSellCommand)
        received.Add(cmd)
    End Sub

    ''' <summary>
    ''' Joins the Parameter column of all queued tasks in Id order with "|", so a test can check the
    ''' whole queue as one string; the tests expect Nothing when the table has no rows.
    ''' </summary>
    Private Function Tasks() As String
        Return CStr(FunctionsVars.FirstRow("select group_concat(Parameter order by Id separator '|') from tasks"))
    End Function

    <Fact>
    Public Sub PopUpQueuesCommandsAndTimeButtonSendsInfo()
        ' With immediate printing off, opening the popup must queue only the "neu" command.
        FunctionsVars.SetVarValue("ONLINE_ORDERS_SOFORT_DRUCKEN", False)
        ' Attached so the info command from Button30Min lands in received; the Finally block
        ' removes it, so a failed assertion doesn't leave this handler on the shared event for
        ' later tests.
        AddHandler ModuleGlobal.CommandRequestEvent, AddressOf Receive
        ' The shops run under a German culture, where the delivery time reads dd.MM.yyyy.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-AT")
        Try
            ' The delivery time is three hours in the past, which must produce the "Alte
            ' Bestellung" warning; type "AU" and number "17" appear together as "AU-17".
            Dim pop = PopUp.ShowPopUp("hungrylama", "hungrylama:orderid:5", "AU", "17", "Lieferung " & Now.AddHours(-3).ToString("dd.MM.yyyy HH:mm:ss"), Nothing)
            Assert.Equal("AU-17", Ctl(Of Label)(pop, "LabelTypNummer").Text)
            Assert.Equal("hungrylama order: hungrylama:orderid:5", Ctl(Of Label)(pop, "LabelSystem").Text)
            Assert.Equal("Achtung: Alte Bestellung!", Ctl(Of Label)(pop, "LabelWarningSpaeter").Text)
            Assert.True(Ctl(Of CheckBox)(pop, "cbPopUpSofortSchliessen").Checked)
            Assert.False(Ctl(Of CheckBox)(pop, "cbSofortDruck").Checked)
            ' Opening queues exactly one task, shown in its serialized form: class name, then
            ' key=value pairs separated by ";".
            Assert.Equal("IntraSellVorgangCommand;command=neu;Typ=AU;Nummer=17", Tasks())

            ' After the click on cbBeep the setting POPUP_BEEP must read "False" in vars.
            Click(Ctl(Of CheckBox)(pop, "cbBeep"))
            Assert.Equal("False", FunctionsVars.VarValue("POPUP_BEEP"))
            Ctl(Of Button)(pop, "ButtonPrint").PerformClick()
            ' EndsWith is used because the print command is appended behind the "neu" command, and
            ' tasks are joined in Id order.
            Assert.EndsWith("|IntraSellVorgangCommand;command=print;Typ=AU;Nummer=17", Tasks())

            ' The time button raises one VorgangInfo command with Info "30" straight through the
            ' event, so received holds exactly one command.
            Ctl(Of Button)(pop, "Button30Min").PerformClick()
            Dim info = Assert.IsType(Of IntraSellVorgangInfoCommand)(received.Single())
            Assert.Equal(IntraSellCommands.VorgangInfo, info.command)
            Assert.Equal("30", info.Info)
            ' ONLINE_ORDERS_SOFORT_ABSCHLIESSEN_NACH_ZEIT defaults to true: the order is closed too.
            Assert.EndsWith("|IntraSellVorgangCommand;command=abschliessen;Typ=AU;Nummer=17", Tasks())
            ' With automatic closing left at its default, the popup is disposed after the time
            ' button; the next test shows it staying open when that setting is off.
            Assert.True(pop.IsDisposed)
        Finally
            ' The culture is restored here, so later tests on this thread don't parse dates as
            ' de-AT.
            Threading.Thread.CurrentThread.CurrentCulture = culture
            RemoveHandler ModuleGlobal.CommandRequestEvent, AddressOf Receive
        End Try
    End Sub

    <Fact>
    Public Sub PopUpStaysOpenWithoutAutomaticClose()
        ' Automatic closing is off and immediate printing is on: opening queues a print task at
        ' once, and the two-hour button leaves the form open with ButtonAbbrechen still enabled.
        FunctionsVars.SetVarValue("POPUP_AUTOMATISCH_SCHLIESSEN", False)
        FunctionsVars.SetVarValue("ONLINE_ORDERS_SOFORT_DRUCKEN", True)
        Dim pop = PopUp.ShowPopUp("vip", "1", "AU", "18", "zu Fuss", Nothing)
        Assert.Contains("command=print;Typ=AU;Nummer=18", Tasks())
        Ctl(Of Button)(pop, "Button2Std").PerformClick()
        Assert.False(pop.IsDisposed)
        Assert.True(Ctl(Of Button)(pop, "ButtonAbbrechen").Enabled)
        ' Closed by hand, since nothing else disposes it.
        pop.Close()
    End Sub

    <Fact>
    Public Sub PopUpWithoutCommandsQueuesNothing()
        ' Neither ShowPopUp2 with its last argument False nor ShowError queues anything, so
        ' group_concat finds no rows.
        Dim pop = New PopUp().ShowPopUp2("vip", "1", "AU", "19", "zu Fuss", Nothing, False)
        PopUp.ShowError("vip", "2", "kaputt", Nothing)
        Assert.Null(Tasks())
        pop.Close()
    End Sub

    <Fact>
    Public Sub TasksRunOnceWhenDue()
        AddHandler ModuleGlobal.CommandRequestEvent, AddressOf Receive
        Try
            ' The print command is scheduled one hour ahead and the status command is queued for
            ' now. ExecuteTasks(False) raises nothing, and ExecuteTasks(True) raises only the due
            ' status command. A second ExecuteTasks(True) raises nothing more, so a task runs once
            ' and is removed, while the future print task stays queued.
            ModuleGlobal.RequestCommandMitZeitpunktDerAusfuehrung(New IntraSellVorgangCommand With {.command = IntraSellCommands.print, .Typ = "AU", .Nummer = "2"}, Now.AddHours(1))
            ModuleGlobal.RequestCommand(New IntraSellVorgangStatusCommand With {.command = IntraSellCommands.VorgangStatus, .Typ = "AU", .Nummer = "1", .Status = "ZUGESTELLT"})
            ModuleTasks.ExecuteTasks(False)
            Assert.Empty(received)
            ModuleTasks.ExecuteTasks(True)
            Dim status = Assert.IsType(Of IntraSellVorgangStatusCommand)(received.Single())
            Assert.Equal("ZUGESTELLT", status.Status)
            ModuleTasks.ExecuteTasks(True)
            Assert.Single(received)
            Assert.Contains("command=print", Tasks())
        Finally
            RemoveHandler ModuleGlobal.CommandRequestEvent, AddressOf Receive
        End Try
    End Sub

    <Fact>
    Public Sub TaskRunsAgainAfterItsDeleteFailed()
        ' The tasks table is gone while the task runs, so deleting it fails; the task stays queued.
        Dim weg As ModuleGlobal.CommandRequestEventEventHandler = Sub(cmd)
                                                                     received.Add(cmd)
                                                                     If received.Count = 1 Then TestDb.Exec("RENAME TABLE tasks TO tasks_weg")
                                                                 End Sub
        AddHandler ModuleGlobal.CommandRequestEvent, weg
        Try
            ModuleGlobal.RequestCommand(New IntraSellVorgangCommand With {.command = IntraSellCommands.print, .Typ = "AU", .Nummer = "3"})
            ModuleTasks.ExecuteTasks(True)
            TestDb.Exec("RENAME TABLE tasks_weg TO tasks")
            ModuleTasks.ExecuteTasks(True)
            Assert.Equal(2, received.Count)
            Assert.Null(Tasks())
        Finally
            RemoveHandler ModuleGlobal.CommandRequestEvent, weg
            ' Renames the table back only if it is still gone, for the case where an assertion
            ' failed before the rename in the Try block, so later tests still find tasks.
            TestDb.Exec("RENAME TABLE IF EXISTS tasks_weg TO tasks")
        End Try
    End Sub

    <Fact>
    Public Sub ImportCustomerCreatesThenFindsTheSameCustomer()
        ' The first tconnect import into an empty table gets id 1, and the settings row for IDNR 1
        ' records Preisliste "2".
        Dim id = ImportKunden.ImportCustomer("tconnect", "abc", "Muster", "Max", "", "Hauptstr. 1", 40, "1010", "Wien", "+43 (0)664-123", "", "m@x.at", "", "1", "2")
        Assert.Equal(1, id)
        Assert.Equal("2", CStr(FunctionsVars.FirstRow("select Preisliste from `ofadressen-settings` where IDNR=1")))
        ' Found again by the phone stored with brackets and dash (the mobile is another one).
        Assert.Equal(id, ImportKunden.ImportCustomer("tconnect", "abc", "Muster", "Max", "", "Hauptstr. 1", 40, "1010", "Wien", "+43 0664123", "0699 1", "", "", "1", "2"))
        ' A vip import with the trailing True keeps the given number 777 as its id. The row count
        ' of two shows that the second tconnect import matched the existing customer and added no
        ' row.
        Assert.Equal(777, ImportKunden.ImportCustomer("vip", "777", "Other", "", "", "Gasse 2", 40, "1010", "Wien", "0660", "", "", "", "", "", True))
        Assert.Equal(2L, CLng(FunctionsVars.FirstRow("select count(*) from ofadressen")))
        ' The MD5 of "abc" as upper-case hex, the standard test vector.
        Assert.Equal("900150983CD24FB0D6963F7D28E17F72", ImportKunden.MD5StringHash("abc"))
    End Sub

    <Fact>
    Public Sub ExportArtikelCSVLeavesOutInactive()
        ' Drinks has order 1 and Pizza has order 2, so Cola comes first. Article 12 has
        ' ProduktAktiv 0 and must be left out. Article 10 has no barcode, and its line repeats the
        ' ArtNr in that field ("10;10;"). Its last field is the quoted Modifikationen.
        TestDb.Exec("DELETE FROM grartikel; DELETE FROM `grartikel-kategorien`;" &
                    "INSERT INTO `grartikel-kategorien` (ArtKatNr, Name, `order`) VALUES (1, 'Pizza', 2), (2, 'Drinks', 1);" &
                    "INSERT INTO grartikel (ArtNr, Barcode, Bezeichnung, PreisATS, PreisATS_Brutto, MWST, ArtKatNr, ProduktAktiv, ProduktAktivOnline, Modifikationen) VALUES " &
                    "(10, NULL, 'Margherita', 8, 8.8, 10, 1, 1, 1, 'scharf'), (11, 'B1', 'Cola', 2, 2.4, 20, 2, 1, 1, NULL), (12, NULL, 'Alt', 1, 1, 20, 1, 0, 1, NULL)")
        ' Splitting on CRLF with RemoveEmptyEntries drops the empty entry after the final line
        ' break.
        Dim lines = ExportArtikel.ExportArtikelCSV().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(2, lines.Length)
        Assert.StartsWith("11;B1;Cola;", lines(0))
        Assert.StartsWith("10;10;Margherita;", lines(1))
        Assert.EndsWith(";Pizza;;""scharf""", lines(1))
    End Sub

    <Fact>
    Public Sub AchtungShowsTheActionButtonOnlyWithAnAction()
        ' Counts OnAktion events, which must come to exactly 1 after a single click on the action
        ' button.
        Dim raised = 0
        Dim ag As New Achtung
        AddHandler ag.OnAktion, Sub() raised += 1
        ag.Show()
        ' With no Aktion the action button stays hidden; ShowMessage with an Aktion shows it,
        ' labelled with that Aktion's ButtonText.
        ag.ShowError("Import Fehler", "kaputt", Nothing)
        Assert.False(Ctl(Of Button)(ag, "ButtonAktion").Visible)
        ag.ShowMessage("Import Fehler", "nochmal?", New Aktion With {.ButtonText = "Noch einmal versuchen"})
        Dim button = Ctl(Of Button)(ag, "ButtonAktion")
        Assert.Equal("Noch einmal versuchen", button.Text)
        button.PerformClick()
        Assert.Equal(1, raised)
    End Sub

    ''' <summary>
    ''' Handles Verlassen, so its close button must raise that event instead of closing the form;
    ''' Anzahl counts the raises.
    ''' </summary>
    Private Class FormMitVerlassen
        Inherits AbstractForm
        Public Anzahl As Integer
        Private Sub OnVerlassen() Handles Me.Verlassen
            Anzahl += 1
        End Sub
    End Class

    <Fact>
    Public Sub AbstractFormCloseButtonClosesOrRaisesVerlassen()
        ' A plain AbstractForm has no Verlassen handler, and its close button disposes it.
        Dim plain As New AbstractForm
        plain.Show()
        Ctl(Of Button)(plain, "ButtonSchliessen").PerformClick()
        Assert.True(plain.IsDisposed)
        Dim handled As New FormMitVerlassen
        handled.Show()
        Ctl(Of Button)(handled, "ButtonSchliessen").PerformClick()
        Assert.False(handled.IsDisposed)
        Assert.Equal(1, handled.Anzahl)
        handled.Close()
    End Sub

    <Fact>
    Public Sub StyleFollowsDesignBlack()
        Dim button As New Button
        ' A fresh button styled without DESIGN_BLACK must not be flat. With DESIGN_BLACK set,
        ' StyleButton(button, False) makes it flat with back colour RGB 45, 43, 44.
        ModuleStyle.StyleButton(button)
        Assert.NotEqual(FlatStyle.Flat, button.FlatStyle)
        FunctionsVars.SetVarValue("DESIGN_BLACK", True)
        ModuleStyle.StyleButton(button, False)
        Assert.Equal(FlatStyle.Flat, button.FlatStyle)
        Assert.Equal(Color.FromArgb(45, 43, 44), button.BackColor)
    End Sub

    <Fact>
    Public Sub ColorPalettePicksAColour()
        Dim palette As New ucColorPalette
        Dim box = Ctl(Of PictureBox)(palette, "PictureBoxPalette")
        ' The box gets a 10 by 10 red background image, while the click lands far outside that
        ' image; the picked colour must still be red.
        Dim bmp As New Bitmap(10, 10)
        Graphics.FromImage(bmp).Clear(Color.Red)
        box.BackgroundImage = bmp
        ' A click at the box's last pixel column and row, far larger than the image.
        Dim x = box.ClientSize.Width - 1, y = box.ClientSize.Height - 1
        ' OnMouseClick is protected, so it is invoked through reflection to simulate the click
        ' without a real mouse event.
        box.GetType().GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
        Assert.Equal(Color.Red.ToArgb(), palette.SelectedColor.ToArgb())
        Dim fertig = Ctl(Of Button)(palette, "ButtonFertig")
        Assert.True(fertig.Enabled)
        Dim gelesen As Color
        AddHandler fertig.Click, Sub() gelesen = palette.SelectedColor ' the host reads the pick when Fertig is clicked
        Click(fertig)
        Assert.Equal(Color.Red.ToArgb(), gelesen.ToArgb())
        ' After Fertig is clicked, the button is disabled again.
        Assert.False(fertig.Enabled)
    End Sub

    <Fact>
    Public Sub UpdateAppSettingsWritesTheConnectionString()
        ' The test edits the running test host's config file and writes the exact original text
        ' back in Finally. The inserted XML comment right after <configuration> checks that
        ' UpdateAppSettings still writes the connection string when a comment precedes the first
        ' element.
        Dim file = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
        Dim before = IO.File.ReadAllText(file)
        Try
            IO.File.WriteAllText(file, before.Replace("<configuration>", "<configuration><!-- Einstellungen -->"))
            AppConfigFileSettings.UpdateAppSettings("Test.ConnectionString", "server=new")
            Assert.Contains("connectionString=""server=new""", IO.File.ReadAllText(file))
        Finally
            IO.File.WriteAllText(file, before)
        End Try
    End Sub

    <Fact>
    Public Sub SmallHelpers()
        ' StartMySQLServer must throw a plain Exception carrying this message.
        Assert.Equal("MySQL Server ist nicht installiert", Assert.Throws(Of Exception)(Sub() ModuleSetupMySQL.StartMySQLServer()).Message)
        Dim mail As New IntraSellGotEmailCommand
        ' An IntraSellGotEmailCommand serializes to just "SendEmail", the same string
        ' CommandSerializer.Deserialize turns back into the SendEmail command.
        Assert.Equal("SendEmail", mail.Serialize())
    End Sub
End Class
