' Loads one transaction (Vorgang), chosen by type and number, into a typed dataset with its
' positions, properties and customer address. It also builds a VAT summary text for such a
' transaction directly from the database. LadeVorgangNummer fills the dataset. MWSTTabelle runs
' its own query on the current connection and does not use the dataset.
Imports IntraSell_DLL
Imports MySql.Data.MySqlClient


Public Module ModuleBuchVorgangDaten

    Sub LadeVorgangNummer(ByVal dsVorgaenge As dsVorgaenge, ByVal Typ As String, ByVal Nummer As Integer)
        IntraSell_DLL.ModuleLog.WriteLog($"ModuleBuchVorgang: LadeVorgangNummer {Typ}-{Nummer}")

        Dim VorgangTA = New dsVorgaengeTableAdapters.buchvorgangTableAdapter
        Dim PosTA = New dsVorgaengeTableAdapters.buchvorgang_artikelTableAdapter
        Dim EigenschaftenTA = New dsVorgaengeTableAdapters.buchvorgaengeeigenschaftenTableAdapter
        Dim KundenTA = New dsVorgaengeTableAdapters.ofadressenTableAdapter

        ' Constraints stay off while the tables are cleared and refilled, so rows can load in any
        ' order. Turning them back on after AcceptChanges checks the loaded set as a whole.
        dsVorgaenge.EnforceConstraints = False
        dsVorgaenge.buchvorgaengeeigenschaften.Clear()
        dsVorgaenge._buchvorgang_artikel.Clear()
        dsVorgaenge.buchvorgang.Clear()
        dsVorgaenge.ofadressen.Clear()

        VorgangTA.FillByNummer(dsVorgaenge.buchvorgang, Typ, Nummer)
        PosTA.FillByNummer(dsVorgaenge._buchvorgang_artikel, Typ, Nummer)
        EigenschaftenTA.FillBy(dsVorgaenge.buchvorgaengeeigenschaften, Typ, Nummer)

        ' Throws if no transaction matches Typ and Nummer, because the customer is looked up from
        ' the first loaded row's KundNr.
        Dim Vorgang = CType(dsVorgaenge.buchvorgang.Rows(0), dsVorgaenge.buchvorgangRow)
        KundenTA.FillByIDNR(dsVorgaenge.ofadressen, Vorgang.KundNr)

        dsVorgaenge.AcceptChanges()
        dsVorgaenge.EnforceConstraints = True
    End Sub

    Function MWSTTabelle(ByVal Typ As String, ByVal Nummer As String) As String
        Dim strMWSTtable As String = ""
        ' Prices are gross, so net and VAT are taken out of the gross sum for each rate. At 19 %
        ' and a gross sum of 119, net is 119*100/119 = 100 and VAT is 119*19/119 = 19.
        Dim strSQL_MwStTabelle As String = "SELECT a.MWSTSatz AS MWSTGroup, SUM(a.Preis_Brutto * a.Stk) * 100/(100+a.MWSTSatz) AS Umsatz_Netto, 
            SUM(a.Preis_Brutto * a.Stk) AS Umsatz, SUM(a.Preis_Brutto * a.Stk)*a.MWSTSatz/( a.MWSTSatz +  100) AS MWST
            FROM   `buchvorgang-artikel` a
            WHERE a.Nummer = @Nummer AND a.Typ = @Typ
            GROUP BY a.MWSTSatz, a.Nummer, a.Typ
            ORDER BY MWSTSatz"
        Dim cmd = New MySqlCommand
        cmd.CommandText = strSQL_MwStTabelle
        cmd.Connection = FunctionsDB.CurrentDB
        cmd.Parameters.AddWithValue("Nummer", Nummer)
        cmd.Parameters.AddWithValue("Typ", Typ)

        Dim dtZWS As DataTable = OpenRecordsetInMemory(cmd)

        For Each row In dtZWS.Rows
            Dim MWSTGroup = row("MWSTGroup")
            Dim Umsatz = row("Umsatz")
            Dim MWST = row("MWST")
            ' Each rate adds one line, formatted with two decimals in the current culture. When
            ' there are no rows, the result is an empty string.
            strMWSTtable += CStr(MWSTGroup) & "% MWST von " & FormatNumber(Umsatz, 2) & " = " & FormatNumber(MWST, 2) & ";" & vbNewLine

        Next

        Return strMWSTtable

    End Function


End Module
