Imports IntraSell_DLL
Imports IntraSell_DLL.Printing
Imports Xunit

''' <summary>
''' Only selects the test database before each test; unlike BrameVikTests it clears no tables, so
''' tests that need a clean table empty it themselves.
''' </summary>
Public Class IntraSellDllTests
    Public Sub New()
        TestDb.Use()
    End Sub

    <Fact>
    Public Sub VarsReadWriteWithDefaults()
        ' For a missing var the default comes back as the string "True", and the row is not
        ' created, since VarValue still gives Nothing.
        Assert.Equal("True", FunctionsVars.VarValue_Default("TEST_MISSING", True))
        Assert.Null(FunctionsVars.VarValue("TEST_MISSING"))
        ' A stored False beats the default True. Writing the same name twice must leave a single
        ' row, and the name may contain a space and a dot.
        FunctionsVars.SetVarValue("Test var.1", False)
        Assert.Equal("False", FunctionsVars.VarValue_Default("Test var.1", True))
        FunctionsVars.SetVarValue("Test var.1", "x")
        Assert.Equal("x", FunctionsVars.VarValue("Test var.1"))
        Assert.Equal(1L, CLng(FunctionsVars.FirstRow("select count(*) from vars where Name='Test var.1'")))
        Assert.Null(FunctionsVars.FirstRow("select Wert from vars where Name='none'"))
    End Sub

    <Fact>
    Public Sub SettingsWriteRead()
        Dim settings As New ClassSettings
        ' For a missing key Read gives Nothing and ReadBoolean gives False.
        Assert.Null(settings.Read("test_missing"))
        Assert.False(settings.ReadBoolean("test_missing"))
        settings.Write("test_flag", CStr(True))
        settings.Write(ClassSettings.Parameter.tconnect_POSAPI_api_key.ToString, "a=b;c")
        ' A new ClassSettings instance reads the flag, so Write persists outside the instance.
        ' Read accepts both the enum member and its name, and the value keeps its "=" and ";".
        Assert.True(New ClassSettings().ReadBoolean("test_flag"))
        Assert.Equal("a=b;c", settings.Read(ClassSettings.Parameter.tconnect_POSAPI_api_key))
        Assert.NotNull(settings.Read("intrasell_daten_2_ConnectionString"))
    End Sub

    <Fact>
    Public Sub CommandsRoundTrip()
        ' The Info text contains ";" and "=", the separators of the serialized form, and must
        ' survive the round trip. The command comes back as VorgangInfo even though it was created
        ' with info.
        Dim info = CType(CommandSerializer.Deserialize(New IntraSellVorgangInfoCommand With {.command = IntraSellCommands.info, .Typ = "AU", .Nummer = "7", .Info = "nach Wunsch;=%"}.Serialize), IntraSellVorgangInfoCommand)
        Assert.Equal(IntraSellCommands.VorgangInfo, info.command)
        Assert.Equal("nach Wunsch;=%", info.Info)
        Assert.Equal("7", info.Nummer)
        Dim status = CType(CommandSerializer.Deserialize(New IntraSellVorgangStatusCommand With {.command = IntraSellCommands.VorgangStatus, .Typ = "AU", .Nummer = "8", .Status = "ZUGESTELLT"}.Serialize), IntraSellVorgangStatusCommand)
        Assert.Equal("ZUGESTELLT", status.Status)
        Assert.Equal(IntraSellCommands.VorgangStatus, status.command)
        Dim vorgang = CommandSerializer.Deserialize(New IntraSellVorgangCommand With {.command = IntraSellCommands.print, .Typ = "AU"}.Serialize)
        Assert.IsType(Of IntraSellVorgangCommand)(vorgang)
        ' A Nummer that was never set comes back as Nothing.
        Assert.Null(CType(vorgang, IntraSellVorgangCommand).Nummer)
        Assert.Equal(IntraSellCommands.SendEmail, CommandSerializer.Deserialize("SendEmail").command)
        Assert.Equal(IntraSellCommands.open, CommandSerializer.Deserialize(New IntraSellCommand With {.command = IntraSellCommands.open}.Serialize).command)
    End Sub

    <Fact>
    Public Sub ListFilesInFolderFiltersByExtension()
        ' The folder is rebuilt on every run, so only this test's three files are in it.
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "listfiles_test")
        If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        IO.Directory.CreateDirectory(IO.Path.Combine(dir, "sub"))
        IO.File.WriteAllText(IO.Path.Combine(dir, "a.json"), "")
        IO.File.WriteAllText(IO.Path.Combine(dir, "b.json.converted"), "")
        IO.File.WriteAllText(IO.Path.Combine(dir, "sub", "c.json"), "")
        ' Without recursion only a.json matches; "b.json.converted" is excluded because json is
        ' not its last extension. With recursion, sub/c.json is added for two files, and a missing
        ' folder gives Nothing rather than an empty array.
        Assert.Equal({IO.Path.Combine(dir, "a.json")}, ModuleDOS.ListFilesInFolder(dir, False, "json"))
        Assert.Equal(2, ModuleDOS.ListFilesInFolder(dir, True, "json").Length)
        Assert.Null(ModuleDOS.ListFilesInFolder(IO.Path.Combine(dir, "missing"), False, "json"))
    End Sub

    <Fact>
    Public Sub DBUpgradeIsIdempotent()
        ' After vars is dropped, two upgrade runs must both succeed and leave vars re-created and
        ' empty.
        TestDb.Exec("DROP TABLE vars")
        ClassDBUpgrade.ProcessAllSQLFilesStatic()
        ClassDBUpgrade.ProcessAllSQLFilesStatic()
        Assert.Equal(0L, CLng(FunctionsVars.FirstRow("select count(*) from vars")))
    End Sub

    <Fact>
    Public Sub OrderPropertiesSetGet()
        ' Clears stored properties first, because the constructor clears nothing. The second Set
        ' must replace the first value, and reading through the global instance's vorgang sees the
        ' same database.
        TestDb.Exec("DELETE FROM buchvorgaengeeigenschaften")
        Dim vorgang As New IntraSellVorgang
        vorgang.Init(FunctionsDB.GetConnString)
        Assert.Null(vorgang.GetVorgangEigenschaft("AU", "1", "Zustellzeit"))
        vorgang.SetVorgangEigenschaft("AU", "1", "Zustellzeit", "18:00")
        vorgang.SetVorgangEigenschaft("AU", "1", "Zustellzeit", "19:00")
        Assert.Equal("19:00", BrameVik.ModuleGlobal.intrasell.vorgang.GetVorgangEigenschaft("AU", "1", "Zustellzeit"))
    End Sub

    <Fact>
    Public Sub PrinterTextHelpers()
        Dim printer As New ClassPrinter
        Assert.Equal("Gr" & Chr(&H94) & Chr(&H9F) & "e", printer.CodeToPos("Größe"))
        ' t pads "ab" with spaces to width 5, and Center puts 21 spaces in front of "1234".
        Assert.Equal("ab   ", printer.t("ab", 5))
        Assert.Equal(New String(" "c, 21) & "1234", printer.Center("1234"))
        Assert.Equal(Chr(29) & "H3" & Chr(29) & "w" & Chr(2) & Chr(29) & "kI" & Chr(7) & "{B12345", printer.PrintBC("12345"))
    End Sub

    <Fact>
    Public Sub PrinterTestReachesSpool()
        ' The spool file lies in the working directory and is deleted first, so its content comes
        ' from this run.
        Dim spool = IO.Path.GetFullPath("print.spool")
        IO.File.Delete(spool)
        Dim printer As New ClassPrinter()
        printer.PrinterTest()
        Assert.Contains("Hello World!", IO.File.ReadAllText(spool))
        ' With hardware config 3 the drawer command goes to the configured port (PRINT_PORT, by default lpt3).
        Dim port = IO.Path.GetFullPath("print.lpt3.spool")
        IO.File.Delete(port)
        Call New Kassa3().OpenKassa()
        Assert.Contains(Chr(27) & "p0" & Chr(27) & "p1", IO.File.ReadAllText(port))
    End Sub

    ''' <summary>
    ''' The subclass only sets HW_CONFIG to HW_CONFIG_3 in its constructor, which the test could not
    ''' set from outside.
    ''' </summary>
    Private Class Kassa3
        Inherits ClassPrinter
        Public Sub New()
            HW_CONFIG = HW_CONFIG_3
        End Sub
    End Class

    <Fact>
    Public Sub LizenzToJson()
        ' ToJson writes Ergebnis as the constant's name and Gueltig as the quoted string "False".
        Dim lizenz As New LizenzCheck With {.Ergebnis = LizenzCheck.LIZENZ_UNGUELTIG, .Gueltig = False, .Firma = "F"}
        Dim json = lizenz.ToJson()
        Assert.StartsWith("{""Ergebnis"":""LIZENZ_UNGUELTIG"", ""Gueltig"":""False""", json)
        Assert.Contains("""Firma"":""F""", json)
    End Sub
End Class
