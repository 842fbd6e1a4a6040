' Builds monthly sales summaries from the statistics table adapters over the shared connection
' CurrentDB, writes each one as a file in the current working directory and returns that file's
' name. The year/month overloads turn their strings into a range covering the whole month and hand
' it to the date-range versions. Every report runs grouped queries filtered by "AR", skips rows
' whose gross sum is zero, appends one formatted line per row and adds up the gross sums. The CSV,
' HTML and tax-advisor reports compare those totals and throw before any file is written if they
' disagree. File names are built from VarValue("Firma_UID") and the start date, so a second run
' for the same start date overwrites the earlier file.
Imports System.Text
Imports BrameVik.dsVorgangStatistikTableAdapters
Imports BravaTra_DLL.FunctionsDB
Imports BravaTra_DLL.FunctionsVars


Public Module Tagesbericht

    ''' <summary>
    ''' CInt throws on a non-numeric string, and the Date constructor throws for a month outside 1
    ''' to 12.
    ''' </summary>
    Public Function DatenInTextformVorbereiten(Jahr As String, Monat As String) As String
        Dim startDat = New Date(CInt(Jahr), CInt(Monat), 1)
        ' Example: Monat "2" in a leap year starts on the 1st at 00:00. One month on is March 1st
        ' at 00:00, and one minute back gives February 29th at 23:59, so the range ends just
        ' before the next month begins.
        Dim endDat = startDat.AddMonths(1).AddMinutes(-1)
        Return DatenInTextformVorbereiten(startDat, endDat)

    End Function

    ''' <summary>
    ''' Produces three CSV sections: by category, by VAT group and by payment method. Each section
    ''' has a title line and a header row, and fields are separated by "; ".
    ''' </summary>
    Public Function DatenInTextformVorbereiten(startDat As Date, endDat As Date) As String
        Dim sumAdp As New buchVorgangArtikelVerkaufSummenTableAdapter() With {
            .Connection = CurrentDB
        }

        ' The sections are built separately and joined at the end with a blank line between them,
        ' so each keeps its own header.
        Dim kateg_csvTxt As String = "UMSATZ NACH WARENGRUPPEN" & vbCrLf &
                    "JAHR; MONAT; KATEGORIE; MWST GRUPPE; UMSATZ NETTO; UMSATZ BRUTTO; MWST" & vbCrLf
        Dim mwst_csvTxt As String = "UMSATZ NACH MWST SATZ" & vbCrLf &
                    "JAHR; MONAT; - ; MWST GRUPPE; UMSATZ NETTO; UMSATZ BRUTTO; MWST" & vbCrLf
        Dim zahlung_csvTxt As String = "UMSATZ NACH ZAHLUNGSMETHODE" & vbCrLf &
                    "JAHR; MONAT; ZAHL METHODE; MWST GRUPPE; UMSATZ NETTO; UMSATZ BRUTTO; MWST" & vbCrLf

        Dim sumTotalKateg As Decimal = 0
        Dim sumTotalMWST As Decimal = 0
        Dim sumTotalZahlung As Decimal = 0

        ' Rows with a gross sum of zero are left out of both the text and the total. Dropping them
        ' therefore never changes the totals that are compared below.
        Dim dtSumKategorie As dsVorgangStatistik.buchVorgangArtikelVerkaufSummenDataTable = sumAdp.GetDataKategorie(startDat, endDat, "AR")
        For Each rw As dsVorgangStatistik.buchVorgangArtikelVerkaufSummenRow In dtSumKategorie.Rows
            If rw.UmsatzBrutto = 0 Then Continue For
            ' "N2" formats with two decimals and group separators in the current culture. For
            ' example, 1234.5 becomes "1.234,50" under de-DE and "1,234.50" under en-US.
            kateg_csvTxt &= rw.JahrUmsatz & "; " & rw.MonatUmsatz & "; " & rw.Kategorie & "; " & rw.MWSTGroup & "; " & Format(rw.UmsatzNetto, "N2") & "; " & Format(rw.UmsatzBrutto, "N2") & "; " & Format(rw.MWST, "N2") & vbCrLf
            sumTotalKateg += rw.UmsatzBrutto
        Next

        Dim dtSumMwstGr As dsVorgangStatistik.buchVorgangArtikelVerkaufSummenDataTable = sumAdp.GetDataMWSTGr(startDat, endDat, "AR")
        For Each rw As dsVorgangStatistik.buchVorgangArtikelVerkaufSummenRow In dtSumMwstGr.Rows
            If rw.UmsatzBrutto = 0 Then Continue For
            mwst_csvTxt &= rw.JahrUmsatz & "; " & rw.MonatUmsatz & "; - ; " & rw.MWSTGroup & "; " & Format(rw.UmsatzNetto, "N2") & "; " & Format(rw.UmsatzBrutto, "N2") & "; " & Format(rw.MWST, "N2") & vbCrLf
            sumTotalMWST += rw.UmsatzBrutto
        Next

        Dim dtSumZahlungMeth As dsVorgangStatistik.buchVorgangArtikelVerkaufSummenDataTable = sumAdp.GetDataZahlmethode(startDat, endDat, "AR")
        For Each rw As dsVorgangStatistik.buchVorgangArtikelVerkaufSummenRow In dtSumZahlungMeth.Rows
            If rw.UmsatzBrutto = 0 Then Continue For
            zahlung_csvTxt &= rw.JahrUmsatz & "; " & rw.MonatUmsatz & "; " & rw.ZahlungsMethode & "; " & rw.MWSTGroup & "; " & Format(rw.UmsatzNetto, "N2") & "; " & Format(rw.UmsatzBrutto, "N2") & "; " & Format(rw.MWST, "N2") & vbCrLf
            sumTotalZahlung += rw.UmsatzBrutto
        Next

        ' Only the category and VAT totals must match. The payment-method total is shown in the
        ' message, but a difference there alone does not throw. Example: 100.00 against 99.99
        ' throws with "100.00<>99.99<>…" and no file is written.
        If sumTotalKateg <> sumTotalMWST Then
            Dim errTxt As String = String.Format("Die Summen stimmen nicht überein! {0}<>{1}<>{2}.", sumTotalKateg, sumTotalMWST, sumTotalZahlung)
            Throw New Exception(errTxt)
        End If

        ' Relative name, so the file lands in the current working directory. Encoding.Unicode
        ' writes UTF-16 little-endian with a byte order mark.
        Dim txtFilename = "EXP_TEXT_" & VarValue("Firma_UID") & "_" & Format(startDat, "yyyyMMdd") & ".csv"
        ' Erstellen der Datei
        IO.File.WriteAllText(txtFilename, kateg_csvTxt & vbCrLf & mwst_csvTxt & vbCrLf & zahlung_csvTxt, Text.Encoding.Unicode)

        ' The caller gets only the relative name and must resolve it against the same working
        ' directory.
        Return txtFilename
    End Function
    ''' <summary>
    ''' Same month-range derivation as the CSV overload, so both formats cover identical periods.
    ''' </summary>
    Public Function DatenAlsHTMLVorbereiten(Jahr As String, Monat As String) As String
        Dim startDat = New Date(CInt(Jahr), CInt(Monat), 1)
        Dim endDat = startDat.AddMonths(1).AddMinutes(-1)
        Return DatenAlsHTMLVorbereiten(startDat, endDat)
    End Function

    ''' <summary>
    ''' Runs the same three queries, zero-row filter and total check as the CSV version, but emits
    ''' one HTML table per section under an h2 heading.
    ''' </summary>
    Public Function DatenAlsHTMLVorbereiten(startDat As Date, endDat As Date) As String
        Dim sumAdp As New buchVorgangArtikelVerkaufSummenTableAdapter() With {
            .Connection = CurrentDB
        }

        Dim kateg_htmlTxt As String = "<h2>UMSATZ NACH WARENGRUPPEN</h2>" & vbCrLf &
            "<table border=1><tr><th>JAHR</th><th>MONAT</th><th>KATEGORIE</th><th>MWST GRUPPE</th><th>UMSATZ NETTO</th><th>UMSATZ BRUTTO</th><th>MWST</th></tr>" & vbCrLf
        Dim mwst_htmlTxt As String = "<h2>UMSATZ NACH MWST SATZ</h2>" & vbCrLf &
            "<table border=1><tr><th>JAHR</th><th>MONAT</th><th>- </th><th>MWST GRUPPE</th><th>UMSATZ NETTO</th><th>UMSATZ BRUTTO</th><th>MWST</th></tr>" & vbCrLf
        Dim zahlung_htmlTxt As String = "<h2>UMSATZ NACH ZAHLUNGSMETHODE</h2>" & vbCrLf &
            "<table border=1><tr><th>JAHR</th><th>MONAT</th><th>ZAHL METHODE</th><th>MWST GRUPPE</th><th>UMSATZ NETTO</th><th>UMSATZ BRUTTO</th><th>MWST</th></tr>" & vbCrLf

        Dim sumTotalKateg As Decimal = 0
        Dim sumTotalMWST As Decimal = 0
        Dim sumTotalZahlung As Decimal = 0

        Dim dtSumKategorie As dsVorgangStatistik.buchVorgangArtikelVerkaufSummenDataTable = sumAdp.GetDataKategorie(startDat, endDat, "AR")
        For Each rw As dsVorgangStatistik.buchVorgangArtikelVerkaufSummenRow In dtSumKategorie.Rows
            If rw.UmsatzBrutto = 0 Then Continue For
            kateg_htmlTxt &= "<tr><td>" & rw.JahrUmsatz & "</td><td>" & rw.MonatUmsatz & "</td><td>" & rw.Kategorie & "</td><td>" & rw.MWSTGroup & "</td><td>" & Format(rw.UmsatzNetto, "N2") & "</td><td>" & Format(rw.UmsatzBrutto, "N2") & "</td><td>" & Format(rw.MWST, "N2") & "</td></tr>" & vbCrLf
            sumTotalKateg += rw.UmsatzBrutto
        Next
        ' Each section's table is closed right after its rows. An empty result still yields a
        ' table that has only the header row.
        kateg_htmlTxt &= "</table>"

        Dim dtSumMwstGr As dsVorgangStatistik.buchVorgangArtikelVerkaufSummenDataTable = sumAdp.GetDataMWSTGr(startDat, endDat, "AR")
        For Each rw As dsVorgangStatistik.buchVorgangArtikelVerkaufSummenRow In dtSumMwstGr.Rows
            If rw.UmsatzBrutto = 0 Then Continue For
            mwst_htmlTxt &= "<tr><td>" & rw.JahrUmsatz & "</td><td>" & rw.MonatUmsatz & "</td><td> - </td><td>" & rw.MWSTGroup & "</td><td>" & Format(rw.UmsatzNetto, "N2") & "</td><td>" & Format(rw.UmsatzBrutto, "N2") & "</td><td>" & Format(rw.MWST, "N2") & "</td></tr>" & vbCrLf
            sumTotalMWST += rw.UmsatzBrutto
        Next
        mwst_htmlTxt &= "</table>"

        Dim dtSumZahlungMeth As dsVorgangStatistik.buchVorgangArtikelVerkaufSummenDataTable = sumAdp.GetDataZahlmethode(startDat, endDat, "AR")
        For Each rw As dsVorgangStatistik.buchVorgangArtikelVerkaufSummenRow In dtSumZahlungMeth.Rows
            If rw.UmsatzBrutto = 0 Then Continue For
            zahlung_htmlTxt &= "<tr><td>" & rw.JahrUmsatz & "</td><td>" & rw.MonatUmsatz & "</td><td>" & rw.ZahlungsMethode & "</td><td>" & rw.MWSTGroup & "</td><td>" & Format(rw.UmsatzNetto, "N2") & "</td><td>" & Format(rw.UmsatzBrutto, "N2") & "</td><td>" & Format(rw.MWST, "N2") & "</td></tr>" & vbCrLf
            sumTotalZahlung += rw.UmsatzBrutto
        Next
        zahlung_htmlTxt &= "</table>"

        ' As in the CSV version, only the category and VAT totals are compared. A mismatch throws
        ' before the HTML file is created.
        If sumTotalKateg <> sumTotalMWST Then
            Dim errTxt As String = String.Format("Die Summen stimmen nicht überein! {0}<>{1}<>{2}.", sumTotalKateg, sumTotalMWST, sumTotalZahlung)
            Throw New Exception(errTxt)
        End If

        ' The .html extension keeps this file apart from the CSV report, which uses the same
        ' EXP_TEXT_ prefix and start date.
        Dim txtFilename = "EXP_TEXT_" & VarValue("Firma_UID") & "_" & Format(startDat, "yyyyMMdd") & ".html"
        ' Erstellen der Datei
        Dim txt As String = kateg_htmlTxt & vbCrLf & mwst_htmlTxt & vbCrLf & zahlung_htmlTxt
        IO.File.WriteAllText(txtFilename, txt, Text.Encoding.Unicode)

        Return txtFilename
    End Function

    ''' <summary>
    ''' Derives the month range from startDat alone and writes a single CSV. Its lines are typed 1
    ''' (per-day result), 2 (account per month) and 3 (payment method per month).
    ''' </summary>
    Public Function DatenVorbereitenAlsCSVFuerSteuerberater(startDat As Date) As String
        Dim sumAdp As New buchDatevExportTableAdapter() With {
            .Connection = CurrentDB
        }

        ' Example: a start on the 1st at 00:00 gives an end on the last day of that month at
        ' 23:59.
        Dim endDat = startDat.AddMonths(1).AddMinutes(-1)

        Dim csv As String = "TYP;DATUM;KTO;KTO_BEZ;ZAHLART;UMSATZ_BRUTTO;UMSATZ_NETTO;MWST" & vbCrLf
        Dim sumTotalTag As Decimal = 0
        Dim sumTotalMonat As Decimal = 0
        Dim sumTotalZahlung As Decimal = 0

        Dim dtSumKategorie As dsVorgangStatistik.buchDatevExportDataTable = sumAdp.GetDataByTagesloesung(startDat, endDat, "AR")
        For Each rw As dsVorgangStatistik.buchDatevExportRow In dtSumKategorie.Rows
            If rw.Umsatz_Brutto = 0 Then Continue For
            ' Date and amounts go through the default string conversion rather than "N2". Their
            ' format therefore follows the current culture and may carry more than two decimals.
            csv &= "1; " & rw.Datum & "; " & rw.KTO & "; " & rw.KTO_BEZEICHNUNG & "; " & rw.ZahlungsMethode & "; " & rw.Umsatz_Brutto & "; " & rw.Umsatz_Netto & "; " & rw.MWST & vbCrLf
            sumTotalTag += rw.Umsatz_Brutto
        Next

        Dim dtSumMonat As dsVorgangStatistik.buchDatevExportDataTable = sumAdp.GetDataKontoUndMonat(startDat, endDat, "AR")
        For Each rw As dsVorgangStatistik.buchDatevExportRow In dtSumMonat.Rows
            If rw.Umsatz_Brutto = 0 Then Continue For
            csv &= "2; " & rw.Datum & "; " & rw.KTO & "; " & rw.KTO_BEZEICHNUNG & "; " & rw.ZahlungsMethode & "; " & rw.Umsatz_Brutto & "; " & rw.Umsatz_Netto & "; " & rw.MWST & vbCrLf
            sumTotalMonat += rw.Umsatz_Brutto
        Next
        Dim dtSumZahlungMeth As dsVorgangStatistik.buchDatevExportDataTable = sumAdp.GetDataByZahlungsmethodeUndMonat(startDat, endDat, "AR")
        For Each rw As dsVorgangStatistik.buchDatevExportRow In dtSumZahlungMeth.Rows
            If rw.Umsatz_Brutto = 0 Then Continue For
            csv &= "3; " & rw.Datum & "; " & rw.KTO & "; " & rw.KTO_BEZEICHNUNG & "; " & rw.ZahlungsMethode & "; " & rw.Umsatz_Brutto & "; " & rw.Umsatz_Netto & "; " & rw.MWST & vbCrLf
            sumTotalZahlung += rw.Umsatz_Brutto
        Next

        ' All three totals must be equal. Example: 500, 500 and 499.50 throws, because the
        ' payment-method sum differs, and no file is written.
        If sumTotalTag <> sumTotalMonat Or sumTotalTag <> sumTotalZahlung Then
            Dim errTxt As String = String.Format("Leider stimmen die Summen nicht überein! Diese Summen müssen gleich sein: {0}<>{1}<>{2}. Wende Dich an deinem Betreuer!", sumTotalTag, sumTotalMonat, sumTotalZahlung)
            Throw New Exception(errTxt)
        End If

        ' The EXP_ prefix, without TEXT_, keeps this export from overwriting the text report of
        ' the same month.
        Dim csvFilename = "EXP_" & VarValue("Firma_UID") & "_" & Format(startDat, "yyyyMMdd") & ".csv"
        ' Erstellen der Datei
        IO.File.WriteAllText(csvFilename, csv, System.Text.Encoding.Unicode)

        Return csvFilename


    End Function

    ''' <summary>
    ''' Reports one employee's gross sales by category, followed by a TOTAL line. Unlike the other
    ''' reports, it runs no cross-check.
    ''' </summary>
    Public Function DatenInTextformVorbereitenMitarbeiter(startDat As Date, endDat As Date, mitarbeiterNr As Integer) As String
        Dim sumAdp As New buchVorgangArtikelVerkaufSummenTableAdapter() With {
            .Connection = CurrentDB
        }

        Dim kateg_csvTxt As String = "UMSATZ NACH WARENGRUPPEN" & vbCrLf &
                    "KATEGORIE; UMSATZ BRUTTO" & vbCrLf
        ' These two stay empty, so the written file ends with the category section followed by two
        ' bare line breaks.
        Dim mwst_csvTxt As String = ""
        Dim zahlung_csvTxt As String = ""


        Dim sumTotalKateg As Decimal = 0

        Dim dtSumKategorie As dsVorgangStatistik.buchVorgangArtikelVerkaufSummenDataTable = sumAdp.GetDataKatagorieMitarbeiter(startDat, endDat, "AR", mitarbeiterNr)
        For Each rw As dsVorgangStatistik.buchVorgangArtikelVerkaufSummenRow In dtSumKategorie.Rows
            If rw.UmsatzBrutto = 0 Then Continue For
            ' Every line ends with "; " before the line break, which leaves an empty trailing
            ' field.
            kateg_csvTxt &= rw.Kategorie & "; " & Format(rw.UmsatzBrutto, "N2") & "; " & vbCrLf
            sumTotalKateg += rw.UmsatzBrutto
        Next
        ' Example: rows of 10.00 and 5.50 produce "TOTAL ; 15.50; ".
        kateg_csvTxt &= "TOTAL ; " & Format(sumTotalKateg, "N2") & "; " & vbCrLf


        ' The employee number keeps reports of different employees with the same start date apart.
        Dim txtFilename = "UmsatzMitarbeiter_" & VarValue("Firma_UID") & "_" & mitarbeiterNr & "_" & Format(startDat, "yyyyMMdd") & ".csv"
        ' Erstellen der Datei
        IO.File.WriteAllText(txtFilename, kateg_csvTxt & vbCrLf & mwst_csvTxt & vbCrLf & zahlung_csvTxt, Text.Encoding.Unicode)

        ' The name carries the employee number, so reports for different employees from the same
        ' start date do not overwrite each other.
        Return txtFilename
    End Function

End Module
