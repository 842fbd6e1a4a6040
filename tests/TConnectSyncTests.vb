Imports BrameVik
Imports IntraSell_DLL
Imports TConnectSync
Imports Xunit

''' <summary>
''' Runs the tconnect tab end to end against the test database and a temp folder tree whose in, ok,
''' nok and out folders are siblings.
''' </summary>
Public Class TConnectSyncTests
    ' The in-folder's parent starts with "in" as well, as in C:\intrasell\in.
    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "tconnect") & "\intrasell"
    ''' <summary>
    ''' The ok, nok and out folders are siblings of this folder under folder.
    ''' </summary>
    Private ReadOnly inFolder As String = folder & "\in"
    Private ReadOnly settings As New ClassSettings

    Public Sub New()
        TestDb.Use()
        TestDb.Exec("DELETE FROM buchvorgang; DELETE FROM `buchvorgang-artikel`; DELETE FROM ofadressen; DELETE FROM `ofadressen-settings`; DELETE FROM buchvorgaengeeigenschaften; DELETE FROM tasks")
        For Each old In {folder, "in"}
            If IO.Directory.Exists(old) Then IO.Directory.Delete(old, True)
        Next
        settings.Write("intrasell_daten_2_ConnectionString", TestDb.DbConnString)
        settings.Write("tconnect_in", inFolder)
        settings.Write("tconnect_aktiv", "True")
        Main.ListPopUps.Clear()
        ' ListErrors must be empty, because the broken-file test asserts Single() on it.
        Main.ListErrors.Clear()
    End Sub

    Private Function Drop(name As String, Optional content As String = Nothing) As String
        IO.Directory.CreateDirectory(inFolder)
        Dim file = inFolder & "\" & name
        ' When content is Nothing, the file gets the sample order, and its name becomes the key,
        ' so 4711.xml gives tconnect:orderid:4711.
        IO.File.WriteAllText(file, If(content, IO.File.ReadAllText("sample_order.xml")))
        Return file
    End Function

    <Fact>
    Public Sub FolderImportCreatesOrderAndShowsPopUp()
        Dim tab As New ucLieferservice
        tab.Lade()
        Drop("4711.xml")
        tab.FileImportCheck()
        ' A successful import moves the file from in to the sibling ok folder.
        Assert.True(IO.File.Exists(folder & "\ok\4711.xml"))
        Assert.Equal("AU", Main.ListPopUps.Single().intraSellOrder.Typ)
        Dim nummer = Main.ListPopUps.Single().intraSellOrder.Nummer
        Assert.Equal("tconnect:orderid:4711", CStr(TestDb.Scalar("select Woher from buchvorgang where Nummer=@p0", nummer)))
        Assert.Equal("Zustellung", CStr(TestDb.Scalar("select TransportMethode from buchvorgang where Nummer=@p0", nummer)))
        Assert.Equal(23.5D, CDec(TestDb.Scalar("select SummeBrutto from buchvorgang where Nummer=@p0", nummer)))
        Assert.Equal("Pizza, Extra Käse", CStr(FunctionsVars.FirstRow("select Bezeichnung from `buchvorgang-artikel` where ArtNr=10")))
        Assert.Equal(9.5D, CDec(FunctionsVars.FirstRow("select Preis_Brutto from `buchvorgang-artikel` where ArtNr=10")))
        Assert.Equal("15.12.2026 18:30:00", ModuleGlobal.intrasell.vorgang.GetVorgangEigenschaft("AU", CStr(nummer), "Zustellzeit"))

        ' The same sample customer arrives again: there must still be one address and one KundNr,
        ' so the customer is matched, not duplicated.
        Drop("4712.xml")
        tab.FileImportCheck()
        Assert.Equal(1L, CLng(FunctionsVars.FirstRow("select count(*) from ofadressen")))
        Assert.Equal(1L, CLng(FunctionsVars.FirstRow("select count(distinct KundNr) from buchvorgang where KundNr is not null")))

        ' Showing the order opens a PopUp form but must not add a second entry to ListPopUps.
        Main.CheckAndShowVorgang()
        Assert.Single(Main.ListPopUps)
        Dim pop = Application.OpenForms.OfType(Of PopUp)().Last()
        Assert.Equal("AU-" & nummer, Ctl(Of Label)(pop, "LabelTypNummer").Text)
        pop.Close()
    End Sub

    <Fact>
    Public Sub BrokenFileGoesToNokAndIsMailed()
        Dim tab As New ucLieferservice
        tab.Lade()
        Drop("kaputt.xml", "<order><customer>")
        ' A truncated XML ends up in nok, adds one error naming the file, and appears in
        ' standin/mails.jsonl.
        tab.FileImportCheck()
        Assert.True(IO.File.Exists(folder & "\nok\kaputt.xml"))
        Assert.Contains("kaputt.xml", Main.ListErrors.Single())
        Assert.Contains("kaputt.xml", IO.File.ReadAllText("standin/mails.jsonl"))

        ' Corrected in nok and retried after a restart: the first attempt's working copy must not block it.
        IO.File.Copy("sample_order.xml", folder & "\nok\kaputt.xml", True)
        Dim restarted As New ucLieferservice
        restarted.Lade()
        ' A fresh tab's nok check opens the Achtung dialog, whose retry button copies the file
        ' back into in.
        restarted.FileNOKCheck()
        Dim dialog = Application.OpenForms.OfType(Of Achtung)().Last()
        Dim retry = Ctl(Of Button)(dialog, "ButtonAktion")
        Assert.Equal("Noch einmal versuchen", retry.Text)
        retry.PerformClick()
        Assert.True(IO.File.Exists(inFolder & "\kaputt.xml"))
        restarted.FileImportCheck()
        Assert.True(IO.File.Exists(folder & "\ok\kaputt.xml"))
        Assert.Equal("AU", Main.ListPopUps.Single().intraSellOrder.Typ)

        ' A file that is gone before it is read is reported, not thrown.
        Main.ListErrors.Clear()
        ' Loading a path that does not exist adds one error naming the file.
        Call New ExtractVorgangTConnect().LoadFile(inFolder & "\weg.xml", "tconnect", restarted, False)
        Assert.Contains("weg.xml", Main.ListErrors.Single())
    End Sub

    <Fact>
    Public Sub TimeButtonConfirmsTheOrderToLieferservice()
        Dim tab As New ucLieferservice
        tab.Lade()
        Drop("4800.xml")
        tab.FileImportCheck()
        Dim nummer = CStr(Main.ListPopUps.Single().intraSellOrder.Nummer)
        Call New ImportAuftragListener().Init()
        FunctionsVars.SetVarValue("POPUP_AUTOMATISCH_SCHLIESSEN", True)
        Dim pop = PopUp.ShowPopUp("tconnect", "4800", "AU", nummer, "Zustellung", Nothing)
        Ctl(Of Button)(pop, "Button45Min").PerformClick()
        ' The 45-minute click writes out\4800.xml, named by the order key, and records Info=45 as
        ' an order property.
        Assert.Contains("<info>45</info>", IO.File.ReadAllText(folder & "\out\4800.xml"))
        Assert.Contains("Info=45", ModuleGlobal.intrasell.vorgang.GetVorgangEigenschaft("AU", nummer, "TConnectSync:CommandRequestHandler"))
    End Sub

    <Fact>
    Public Sub StartOpensTheWindowWithTabsAndLog()
        Dim form As New FormStart
        form.Show()
        Assert.Contains("FormStart_Load", Ctl(Of TextBox)(form, "txtLog").Text)
        ' FormStart is expected to hold 10 plugin tabs.
        Assert.Equal(10, Ctl(Of TabControl)(form, "TabControlPlugins").TabPages.Count)
        Assert.Equal(TestDb.DbConnString, Ctl(Of TextBox)(form, "TextBoxIntraSell").Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub MjamTabSavesAndReloadsItsSettings()
        Dim mjam As New ucMjam
        Ctl(Of TextBox)(mjam, "TextBoxFolderIn").Text = folder & "\mjam\in"
        Ctl(Of TextBox)(mjam, "TextBoxTage").Text = "3"
        ' Saves first; Click goes through OnClick, so the check box toggles as a user click would
        ' and sets mjam_aktiv and the autostart variable.
        Ctl(Of Button)(mjam, "ButtonSave").PerformClick()
        Click(Ctl(Of CheckBox)(mjam, "CheckBoxMjam"))
        Assert.True(settings.ReadBoolean("mjam_aktiv"))
        Assert.Equal("true", FunctionsVars.VarValue("Online Bestellungen Lieferservice.at_autostart"))
        Dim again As New ucMjam
        again.Lade()
        ' Lade on a new tab creates the nok sibling of the saved in-folder.
        Assert.True(IO.Directory.Exists(folder & "\mjam\nok"))
        Assert.Equal("3", Ctl(Of TextBox)(again, "TextBoxTage").Text)
        Assert.True(again.IsAktiv())
        ' A second click deactivates the tab again.
        Click(Ctl(Of CheckBox)(again, "CheckBoxMjam"))
        Assert.False(again.IsAktiv())
    End Sub
End Class
