' Finds or creates a customer address sent by an external system and returns its IDNR.
' ImportCustomer first looks for a match by surname, normalised phone or mobile number, and
' address prefix. If none is found, it builds a new address row and a settings row with the
' customer group and price list. A customer that already exists is left unchanged. All three table
' adapters share one connection: the shared one, or with starteTransaktion a freshly opened one
' whose transaction is committed after the updates. StripTel normalises numbers for the match, and
' MD5StringHash gives an uppercase hex MD5 of UTF-8 text.
Imports System.Security.Cryptography
Imports System.Text
Imports MySql.Data.MySqlClient
Imports IntraSell_DLL

Public Module ImportKunden

    Public Function ImportCustomer(ExtSystem As String, ExternalId As String, Nachname As String, Vorname As String, Firma As String, Adresse As String, Land As Integer, _
                                   PLZ As String, Ort As String, Tel As String, Mobil As String, Email As String, UID As String, _
                                   Kundengruppe As String, Preisliste As String, Optional starteTransaktion As Boolean = False) As Integer

        ModuleLog.Log("ImportCustomer von " & ExtSystem & " " & Nachname)

        Dim localCon As MySqlConnection
        Dim trans As MySqlTransaction = Nothing

        If starteTransaktion Then
            localCon = New MySqlConnection
            localCon.ConnectionString = FunctionsDB.CurrentDB.ConnectionString
            localCon.Open()
            trans = localCon.BeginTransaction
        Else
            ' Without a transaction the shared connection is used, and it is never closed here.
            localCon = FunctionsDB.CurrentDB
        End If

        Dim dsAdressenData As New dsAdressen
        Dim taAdressen As New dsAdressenTableAdapters.ofadressenTableAdapter
        Dim dtAdress As dsAdressen.ofadressenDataTable = New dsAdressen.ofadressenDataTable
        Dim taAdressenWeitere As New dsAdressenTableAdapters.ofadressen_weitereTableAdapter
        Dim dtAdressenWeitere As dsAdressen._ofadressen_weitereDataTable = New dsAdressen._ofadressen_weitereDataTable
        Dim taAdressenSettings As New dsAdressenTableAdapters.ofadressen_settingsTableAdapter

        taAdressen.Connection = localCon
        taAdressenWeitere.Connection = localCon
        taAdressenSettings.Connection = localCon

        Dim idnr As Object
        ' A match needs the same name, the same phone or mobile, and a stored address that starts
        ' with the given one. LIKE also treats % and _ inside the inputs as wildcards. The stored
        ' numbers are stripped as the inputs are, since they are stored as they came.
        Dim comm As MySqlCommand = New MySqlCommand("select idnr " + _
                                                    " from ofAdressen where " +
                                                    "Name like @Name and (REGEXP_REPLACE(Tel, '[^0-9 +]', '') like @Tel or REGEXP_REPLACE(Mobil, '[^0-9 +]', '') like @Mobil) and Adresse like @Adresse")
        comm.Parameters.AddWithValue("Name", Nachname)
        ' StripTel keeps only digits, spaces and "+", so "(0664) 123-45" becomes "0664 12345".
        comm.Parameters.AddWithValue("Tel", StripTel(Tel))
        comm.Parameters.AddWithValue("Mobil", StripTel(Mobil))
        ' The appended % makes this a prefix match on the stored address.
        comm.Parameters.AddWithValue("Adresse", Adresse + "%")
        comm.Connection = localCon
        idnr = ModuleGlobal.intrasell.vars.FirstRow(comm)

        ' Nothing is treated as no match, so dtAdress stays empty and a new customer is created
        ' below.
        If Not idnr Is Nothing Then
            taAdressen.FillByIDNR(dtAdress, CInt(idnr))
        End If

        Dim drAdress As dsAdressen.ofadressenRow

        If dtAdress.Rows.Count = 0 Then
            ModuleLog.Log("Create customer with Vorname " + Vorname + ", Nachname " + Nachname + ", Tel" + Tel)
            drAdress = dsAdressenData.ofadressen.NewofadressenRow()
            idnr = ModuleGlobal.intrasell.vars.NextId("ofAdressen", "IDNR", "", True)
            ' A numeric external id becomes the IDNR only when no address row already uses it. For
            ' example, "4711" is used if free; otherwise the NextId value is kept.
            If IsNumeric(ExternalId) Then 'falls keine passende ID gefunden, wird aber bereitgestellt von ext. laden
                Dim commExists As MySqlCommand = New MySqlCommand("select 'X' from ofAdressen where idnr=@IDNR")
                commExists.Parameters.AddWithValue("IDNR", ExternalId)
                commExists.Connection = FunctionsDB.CurrentDB
                If ModuleGlobal.intrasell.vars.FirstRow(commExists) Is Nothing Then
                    idnr = ExternalId
                End If
            End If
            drAdress.Status = "Neu"
            drAdress.IDNR = CInt(idnr)
            drAdress.Firma = Firma
            drAdress.Name = Nachname
            drAdress.Vorname = Vorname
            drAdress.Tel = Tel
            drAdress.Mobil = Mobil
            drAdress.Email = Email
            drAdress.BHReferenz = ExtSystem
            drAdress.Adresse = Adresse
            drAdress.Land = Land
            drAdress.PLZ = PLZ
            drAdress.Ort = Ort
            drAdress.UID = UID
            ' The external id goes into EUNummer, and BHReferenz records the source system name.
            drAdress.EUNummer = ExternalId
            drAdress.AngelegtAn = Now
            dsAdressenData.ofadressen.Rows.Add(drAdress)  'drAdress wird da eingefügt 

            ' The settings row gets the same IDNR as the new address row, so both are stored for
            ' one customer.
            Dim drAdressenSettings As dsAdressen._ofadressen_settingsRow
            drAdressenSettings = dsAdressenData._ofadressen_settings.New_ofadressen_settingsRow()
            drAdressenSettings.IDNR = CInt(idnr)
            drAdressenSettings.Kundengruppe = Kundengruppe
            drAdressenSettings.Preisliste = Preisliste
            dsAdressenData._ofadressen_settings.Rows.Add(drAdressenSettings)

        Else
            ModuleLog.Log("won't update, customer exists " + Nachname + " " + Tel)
            ' The rows loaded here are unchanged, so the Update calls below write nothing for an
            ' existing customer.
            taAdressen.FillByIDNR(dsAdressenData.ofadressen, CInt(idnr))
        End If

        ' The address row is written before its settings row. The ofadressen_weitere table is
        ' never filled here, so its Update has no rows to write.
        taAdressen.Update(dsAdressenData.ofadressen)
        taAdressenWeitere.Update(dsAdressenData._ofadressen_weitere)
        taAdressenSettings.Update(dsAdressenData._ofadressen_settings)

        ' Only the connection opened for the transaction is committed and closed.
        If starteTransaktion Then
            If Not trans Is Nothing Then
                trans.Commit()
                comm.Connection.Close()
            End If
        End If

        Return CInt(idnr)

    End Function

    ''' <summary>
    ''' The result is built character by character. Input that is Nothing or empty yields "",
    ''' because Len returns 0 for both.
    ''' </summary>
    Private Function StripTel(numberWithStrangeChars As String) As Object

        Dim stripped As String = ""
        For i As Integer = 0 To Len(numberWithStrangeChars) - 1
            Select Case numberWithStrangeChars.Substring(i, 1)
                Case " ", "+", "0" To "9"
                    stripped = stripped + numberWithStrangeChars.Substring(i, 1)
            End Select
        Next

        Return stripped

    End Function

    Public Function MD5StringHash(ByVal strString As String) As String
        Dim md5 As MD5CryptoServiceProvider = New MD5CryptoServiceProvider()
        Dim enc As New UTF8Encoding
        Dim byt() As Byte
        Dim result() As Byte
        Dim output As String = ""
        byt = enc.GetBytes(strString)

        result = md5.ComputeHash(byt)

        Dim tmp As String
        For x As Integer = 0 To result.Length - 1
            ' Hex drops leading zeros, so single-digit values are padded. For example, byte 10
            ' gives "A", which becomes "0A", and the full output is 32 uppercase characters.
            tmp = Hex(result(x))
            If Len(tmp) = 1 Then
                tmp = "0" & tmp
            End If
            output += tmp
        Next
        Return output
    End Function


End Module
