Imports IntraSell_Net_Serialprint
Imports Xunit

Public Class SerialprintTests
    Public Sub New()
        TestDb.Use()
        ' Under Mono a library's application-scoped settings are read from the entry program's config,
        ' which the test runner does not have: the host's setting is given in memory.
        Dim settings = GetType(ucAdresse).Assembly.GetType("IntraSell_Net_Serialprint.My.MySettings")
        Dim s As Configuration.ApplicationSettingsBase = settings.GetProperty("Default").GetValue(Nothing)
        s("intrasell_daten_2ConnectionString") = TestDb.DbConnString
        TestDb.Exec("DELETE FROM ofadressen WHERE IDNR IN (501, 502);
            INSERT INTO ofadressen (IDNR, Firma, Name, Vorname, Adresse, PLZ, Ort) VALUES
            (501, 'Pizzeria Roma', 'Huber', 'Anna', 'Hauptstr. 1', '1010', 'Wien'), (502, NULL, 'Berger', NULL, 'Gasse 2', '8010', 'Graz')")
    End Sub

    <Fact>
    Public Sub ShowIdnrFillsThePanelsAndPrintPrintsTheForm()
        Using f As New PrintAdresse()
            f.ShowIdnr(501, 502, 999)
            Assert.Equal("Pizzeria Roma" & vbCrLf & "Anna Huber" & vbCrLf & "Hauptstr. 1" & vbCrLf & "1010 Wien", Ctl(Of Label)(Ctl(Of ucAdresse)(f, "UcAdresse1"), "LabelAdresse").Text)
            Assert.Equal("Berger" & vbCrLf & "Gasse 2" & vbCrLf & "8010 Graz", Ctl(Of Label)(Ctl(Of ucAdresse)(f, "UcAdresse2"), "LabelAdresse").Text)
            Assert.Equal("", Ctl(Of Label)(Ctl(Of ucAdresse)(f, "UcAdresse3"), "LabelAdresse").Text)
            f.Show()
            IO.File.Delete("PrintForm.png")
            f.Print() ' no printer here: the page goes to a file
            Using seite As New Bitmap("PrintForm.png")
                Assert.Equal(f.ClientSize, seite.Size)
            End Using
        End Using
    End Sub
End Class
