' Writes an HTML table of article sales for a date range, with one row per article and month
' showing quantity and turnover, and returns the file name. Rows come from the monthly adapter
' over CurrentDB, and no totals are built or checked.
Imports System.Text
Imports BrameVik.dsVorgangStatistikTableAdapters
Imports BravaTra_DLL.FunctionsDB
Imports BravaTra_DLL.FunctionsVars


Public Module Umsatzbericht
    Public Function DatenAlsHTMLVorbereiten(startDat As Date, endDat As Date) As String

        Dim sumAdp As New buchVorgangArtikelVerkaufMonatlichTableAdapter() With {
            .Connection = CurrentDB
        }

        ' startDat and endDat are converted with the default date format of the current culture,
        ' time of day included.
        Dim kateg_htmlTxt As String = "<h2>Artikelumsatz</h2>" & vbCrLf &
            "                    von: " & startDat & " bis: " & endDat & vbCrLf &
            "                    <table border=1><tr>" & vbCrLf &
            "                    <th>Jahr</th>" & vbCrLf &
            "                    <th>Monat</th>          " & vbCrLf &
            "                    <th>Kategorie</th>" & vbCrLf &
            "                    <th>Artikel</th>" & vbCrLf &
            "                    <th>Menge</th>" & vbCrLf &
            "                    <th>Umsatz</th></tr>" & vbCrLf

        Dim dtSumKategorie As dsVorgangStatistik.buchVorgangArtikelVerkaufMonatlichDataTable = sumAdp.GetDataByDatum(startDat, endDat, "AR", 1D)
        For Each rw As dsVorgangStatistik.buchVorgangArtikelVerkaufMonatlichRow In dtSumKategorie.Rows
            ' A row with zero turnover is dropped even if it has a nonzero quantity.
            If rw.Umsatz = 0 Then Continue For

            kateg_htmlTxt &= "<tr><td>" & rw.JahrUmsatz & "</td>" & vbCrLf &
                "                        <td align='center'>" & rw.MonatUmsatz & "</td>" & vbCrLf &
                "                        <td>" & rw.Kategorie & "</td>" & vbCrLf &
                "                        <td>" & rw.Bezeichnung & "</td>" & vbCrLf &
                "                        <td align='right'>" & Format(rw.Stk, "N2") & "</td>" & vbCrLf &
                "                        <td align='right'>" & Format(rw.Umsatz, "N2") & "</td></tr>" & vbCrLf
        Next
        kateg_htmlTxt &= "</table>"

        ' The EXP_UMSATZ_ prefix keeps this file apart from the Tagesbericht HTML report for the
        ' same start date. A rerun with the same start date overwrites it.
        Dim txtFilename = "EXP_UMSATZ_" & VarValue("Firma_UID") & "_" & Format(startDat, "yyyyMMdd") & ".html"
        ' Erstellen der Datei
        Dim txt As String = kateg_htmlTxt
        IO.File.WriteAllText(txtFilename, txt, Text.Encoding.Unicode)

        Return txtFilename

    End Function


End Module
