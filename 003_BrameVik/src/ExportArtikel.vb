' Builds a semicolon-separated text export of every article that is active both overall and
' online, with its category name joined in, one CRLF-terminated line per article. ExportArtikelCSV
' loads the query result into memory and formats each row through CStr_, which turns values that
' cannot be converted, such as database NULLs, into empty text.
Imports MySql.Data.MySqlClient
Imports IntraSell_DLL

Public Module ExportArtikel

    Public Function ExportArtikelCSV() As String

        ' IFNULL fills a missing barcode with the article number. Rows come sorted by the
        ' category's order column, then category name, then article description.
        Dim comm As MySqlCommand = New MySqlCommand("select " +
                                                    "artnr, " +
                                                    "IFNULL(barcode,artnr) as Barcode, " +
                                                    "bezeichnung, " +
                                                    "preisATS, " +
                                                    "PreisATS_brutto, " +
                                                    "MWST, " +
                                                    "name as Kategorie, " +
                                                    "Beschreibung, " +
                                                    "Modifikationen " +
                                                    " from grArtikel a, " +
                                                    " `grartikel-kategorien` k where " +
                                                    " produktAktiv!=0 and produktAktivOnline!=0 and a.artkatnr=k.artkatnr " +
                                                    " order by k.`order`, name, bezeichnung")
        comm.Connection = FunctionsDB.CurrentDB
        Dim rst As DataTable = OpenRecordsetInMemory(comm)

        Dim ExportResult As String = ""
        ' Each row has its own Try, so a row that fails is reported and left out while the export
        ' goes on with the next one.
        For Each rowDT In rst.Rows
            Try
                ' DataRow lookup by column name ignores case, so "ArtNr" finds the "artnr" column.
                ' Modifikationen is the only field wrapped in double quotes.
                Dim exportline As String = CStr_(rowDT("ArtNr")) + ";" + CStr_(rowDT("Barcode")) + _
                                           ";" + CStr_(rowDT("Bezeichnung")) + _
                                           ";" + CStr_(rowDT("PreisATS")) + ";" + CStr_(rowDT("PreisATS_Brutto")) + _
                                           ";" + CStr_(rowDT("MWST")) + ";" + CStr_(rowDT("Kategorie")) + _
                                           ";" + CStr_(rowDT("Beschreibung")) + ";""" + CStr_(rowDT("Modifikationen")) + """"
                ExportResult += exportline + vbCrLf
            Catch ex As Exception
                Dim message As String = "Ein Fehler ist aufgetretten! Weiter? Details " + Err.Description
                Debug.Print(message)
                HandleAppError(ex, Nothing, True)
            End Try
        Next

        Return ExportResult

    End Function

    ''' <summary>
    ''' CStr throws on DBNull.Value, so a NULL column yields "" here and appears as an empty field
    ''' between two semicolons.
    ''' </summary>
    Public Function CStr_(ByRef any As Object) As String
        Try
            Return CStr(any)
        Catch ex As Exception
            Return ""
        End Try
    End Function


End Module
