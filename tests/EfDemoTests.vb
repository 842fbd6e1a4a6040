Imports IntraSell_EF
Imports IntraSell_EF_App_Framework
Imports Xunit

''' <summary>The EF demo (002) against the local database intrasell_daten_2, which its forms name; the rows are the test's own.</summary>
Public Class EfDemoTests
    ''' <summary>
    ''' Keeps TestDb.Server's part of the connection string and appends the database that the EF
    ''' forms use.
    ''' </summary>
    Private ReadOnly daten2 As String = TestDb.Server & ";database=intrasell_daten_2"

    Public Sub New()
        ' Runs before every test: the tables are created from sql/001_tables.sql, then only the
        ' test's own rows are deleted and inserted again, so other rows in the shared database
        ' stay untouched. The rows cover ArtNr 9001 and up, 'EF Neu', category and customer 9001,
        ' order AU 10094 and var EF_TEST. The order lines get Ids 1 and 3, leaving 2 unused.
        TestDb.Exec(IO.File.ReadAllText("sql/001_tables.sql"), daten2)
        TestDb.Exec("DELETE FROM grartikel WHERE ArtNr >= 9001 OR Bezeichnung = 'EF Neu'; DELETE FROM `grartikel-kategorien` WHERE ArtKatNr = 9001;
            DELETE FROM buchvorgang WHERE Typ = 'AU' AND Nummer = 10094; DELETE FROM `buchvorgang-artikel` WHERE Typ = 'AU' AND Nummer = 10094;
            DELETE FROM ofadressen WHERE IDNR = 9001; DELETE FROM vars WHERE Name = 'EF_TEST';
            INSERT INTO `grartikel-kategorien` (ArtKatNr, Name) VALUES (9001, 'EF Pizza');
            INSERT INTO grartikel (ArtNr, Bezeichnung, ArtKatNr, PreisATS, PreisATS_Brutto) VALUES (9001, 'EF Margherita', 9001, 7.5, 9);
            INSERT INTO ofadressen (IDNR, Firma, Name) VALUES (9001, 'EF Kunde GmbH', 'Kunde');
            INSERT INTO buchvorgang (Typ, Nummer, KundNr, Datum, SummeBrutto) VALUES ('AU', 10094, 9001, NOW(), 23.5);
            INSERT INTO `buchvorgang-artikel` (Id, Typ, Nummer, ArtNr, Bezeichnung, Stk, Preis_Brutto) VALUES (1, 'AU', 10094, 9001, 'EF Margherita', 2, 9), (3, 'AU', 10094, NULL, 'Cola', 1, 5.5);
            INSERT INTO vars (Name, Wert) VALUES ('EF_TEST', 'alt')", daten2)
    End Sub

    ''' <summary>
    ''' Opens its own connection for every query and returns the first column of the first row,
    ''' independent of the forms' own data access.
    ''' </summary>
    Private Function Wert(sql As String) As Object
        Using c As New MySql.Data.MySqlClient.MySqlConnection(daten2)
            c.Open()
            Return New MySql.Data.MySqlClient.MySqlCommand(sql, c).ExecuteScalar()
        End Using
    End Function

    ''' <summary>Runs action and closes the "Fehler" box it shows; the box's title, or Nothing when none came.</summary>
    Private Function Meldung(action As Action) As String
        Dim titel As String = Nothing
        ' A WinForms Timer ticks through the message loop, so ticks can arrive while action is
        ' held up by a box it shows. Each tick looks for an open form titled "Fehler".
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = "Fehler")
                                   If box Is Nothing Then Return
                                   titel = box.Text
                                   ' The timer is stopped before the close, so a later tick
                                   ' doesn't act on the box again.
                                   timer.Stop()
                                   box.Close()
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
        End Try
        Return titel
    End Function

    <Fact>
    Public Sub FormEFCountsTheArticles()
        Using form As New FormEF
            form.Show()
            ' The expected text is built from the live count, because rows outside the test's own
            ' range count too.
            Assert.Equal("Anzahl Artikel " & CLng(Wert("SELECT COUNT(*) FROM grartikel")), Ctl(Of Label)(form, "lblAnzahlArtikel").Text)
        End Using
    End Sub

    <Fact>
    Public Sub FormEFShowsTheErrorWhenTheDatabaseIsDown()
        Using form As New FormEF
            ' connString is private, so reflection swaps in a connection on port 1. The form must
            ' then show the Fehler box, stay visible and leave the label without a count.
            form.GetType().GetField("connString", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(form, "Server=localhost; Port=1; User ID=root; Database=intrasell_daten_2")
            Assert.Equal("Fehler", Meldung(AddressOf form.Show))
            Assert.True(form.Visible)
            Assert.Equal("Anzahl Artikel", Ctl(Of Label)(form, "lblAnzahlArtikel").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ArtikellisteLoadsEditsAndAddsArticles()
        Using form As New ArtikelForm
            form.Show()
            Ctl(Of Button)(form, "ButtonLade").PerformClick()
            Dim grid = Ctl(Of DataGridView)(form, "dgvArtikel")
            ' The row is found by ArtNr 9001, and its KategorieName must show the name of category
            ' 9001.
            Dim zeile = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("ArtNrDataGridViewTextBoxColumn").Value) = 9001)
            Assert.Equal("EF Pizza", zeile.Cells("KategorieName").Value)
            Dim liste = CType(grid.DataSource, BindingSource)
            ' Adds the new article through the BindingSource and commits it with EndNew, the way
            ' the grid does.
            Dim neu = CType(liste.AddNew(), Artikel)
            neu.Bezeichnung = "EF Neu"
            neu.ArtKatNr = 9001
            CType(liste.List, ComponentModel.ICancelAddNew).EndNew(liste.IndexOf(neu)) ' as the grid does when the new row is left
            ' A name longer than the column: the database refuses it, the form says so and keeps the edits.
            CType(zeile.DataBoundItem, Artikel).Bezeichnung = New String("x"c, 300)
            Assert.Equal("Fehler", Meldung(AddressOf Ctl(Of Button)(form, "ButtonSave").PerformClick))
            Assert.True(form.Visible)
            ' After the refused save, a valid name saves both the edited article and the new one,
            ' and the new row stays in the grid.
            CType(zeile.DataBoundItem, Artikel).Bezeichnung = "EF Margherita groß"
            Ctl(Of Button)(form, "ButtonSave").PerformClick()
            Assert.Equal("EF Margherita groß", Wert("SELECT Bezeichnung FROM grartikel WHERE ArtNr = 9001"))
            Assert.Equal(9001, CInt(Wert("SELECT ArtKatNr FROM grartikel WHERE Bezeichnung = 'EF Neu'")))
            Assert.Contains(grid.Rows.Cast(Of DataGridViewRow), Function(r) "EF Neu".Equals(r.Cells("BezeichnungDataGridViewTextBoxColumn").Value))
        End Using
    End Sub

    <Fact>
    Public Sub VorganglisteShowsCustomerAndSum()
        Using form As New Vorgangliste
            form.Show()
            ' Column1 holds the order number. The Kunde cell's FormattedValue must be customer
            ' 9001's Firma, and SummeBrutto must be the inserted 23.5.
            Dim zeile = Ctl(Of DataGridView)(form, "dgvVorgaenge").Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("Column1").Value) = 10094)
            Assert.Equal("EF Kunde GmbH", zeile.Cells("Kunde").FormattedValue)
            Assert.Equal(23.5D, CDec(zeile.Cells("SummeBrutto").Value))
        End Using
    End Sub

    <Fact>
    Public Sub VorgangLoadsAddsALineAndSaves()
        Using form As New IntraSell_EF_App_Framework.Vorgang
            form.Show()
            ' ButtonLade loads order 10094, whose two lines have Ids 1 and 3; the grid's new-row
            ' placeholder is not counted.
            Ctl(Of Button)(form, "ButtonLade").PerformClick()
            Assert.Equal("10094", Ctl(Of TextBox)(form, "TextBox1").Text)
            Dim grid = Ctl(Of DataGridView)(form, "dgvArtikeln")
            Assert.Equal(2, grid.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
            Dim zeile = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) 1.Equals(r.Cells("Id").Value))
            Assert.Equal("EF Margherita", zeile.Cells("Bezeichnung").Value)
            Assert.Equal(9D, CDec(zeile.Cells("Preis_Brutto").Value))
            Ctl(Of Button)(form, "Button1").PerformClick() ' lines 1 and 3 (line 2 was deleted): the new line is 4
            ' Nothing means no Fehler box appeared during the save; the added line is stored with
            ' Id 4 and Bezeichnung "BLA".
            Assert.Null(Meldung(AddressOf Ctl(Of Button)(form, "ButtonSave").PerformClick))
            Assert.Equal("BLA", Wert("SELECT Bezeichnung FROM `buchvorgang-artikel` WHERE Typ = 'AU' AND Nummer = 10094 AND Id = 4"))
        End Using
    End Sub

    <Fact>
    Public Sub VarsAreListedAndSavedWithTheNavigator()
        Using form As New VarsForm
            form.Show()
            Dim grid = Ctl(Of DataGridView)(form, "DataGridView1")
            Dim zeile = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) "EF_TEST".Equals(r.Cells("NameDataGridViewTextBoxColumn").Value))
            ' The value is changed on the bound Vars object, and the navigator's save button must
            ' write it to the vars table.
            CType(zeile.DataBoundItem, Vars).Wert = "neu"
            form.BindingNavigatorSaveItem.PerformClick()
            Assert.Equal("neu", Wert("SELECT Wert FROM vars WHERE Name = 'EF_TEST'"))
        End Using
    End Sub
End Class
