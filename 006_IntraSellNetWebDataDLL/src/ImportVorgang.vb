Imports System.Globalization
Imports MySql.Data.MySqlClient
Imports IntraSell_DLL

''' <summary>
''' Turns an order file (the format of empty_lieferservice_template.xml, read into a DataSet) into
''' an order (Typ AU) with its customer and lines.
''' </summary>
Public Class ImportVorgang
    ''' <summary>
    ''' This is used as Typ for the buchvorgang row and for each article row, and as the Typ filter
    ''' when the next Nummer is chosen.
    ''' </summary>
    Public Const TYP_AUFTRAG As String = "AU"

    ''' <summary>The order as written.</summary>
    Public Class Auftrag
        Public Typ As String
        ''' <summary>
        ''' Set inside the transaction as MAX(Nummer)+1 for this Typ.
        ''' </summary>
        Public Nummer As Integer
        Public KundNr As Integer
        ''' <summary>
        ''' Built as system &amp; ":orderid:" &amp; externalOrderId.
        ''' </summary>
        Public Woher As String
        Public TransportMethode As String
        Public SummeBrutto As Decimal
    End Class

    ''' <summary>
    ''' Returns "" when the row is Nothing (no customer table), the column is missing or the value
    ''' is NULL. Callers therefore never test for Nothing.
    ''' </summary>
    Private Shared Function Text(row As DataRow, column As String) As String
        If row Is Nothing OrElse Not row.Table.Columns.Contains(column) OrElse row.IsNull(column) Then Return ""
        Return CStr(row(column)).Trim()
    End Function

    ''' <summary>Prices are written with the culture of the converter; both separators are read.</summary>
    Private Shared Function Betrag(value As String) As Decimal
        Dim result As Decimal
        ' Commas become dots before the invariant parse, so "12,50" and "12.50" both give 12.5.
        ' "1,234.50" turns into "1.234.50", fails to parse, and gives 0, as do empty and
        ' unreadable values.
        If Decimal.TryParse(value.Replace(",", "."), NumberStyles.Number, CultureInfo.InvariantCulture, result) Then Return result
        Return 0
    End Function

    ''' <summary>Creates the order; Nothing when the file holds no order or no product.</summary>
    Public Function buchVorgang_Create_Auftrag(ds As DataSet, system As String, externalOrderId As String) As Auftrag
        ' Only the first row of the order table is used. No order row, or no product table, means
        ' nothing is written at all.
        Dim order As DataRow = If(ds.Tables.Contains("order") AndAlso ds.Tables("order").Rows.Count > 0, ds.Tables("order").Rows(0), Nothing)
        If order Is Nothing OrElse Not ds.Tables.Contains("product") Then Return Nothing
        ' A missing customer table gives Nothing here, and Text then turns every customer field
        ' into "".
        Dim customer As DataRow = If(ds.Tables.Contains("customer"), ds.Tables("customer").Rows(0), Nothing)

        Dim name = Text(customer, "lastname")
        If name = "" Then name = Text(customer, "name")
        ' Extra address parts are appended with slashes: street "Hauptstr", housenumber "5", stock
        ' "2" and door "7" give "Hauptstr 5/2/7".
        Dim adresse = (Text(customer, "street") & " " & Text(customer, "housenumber")).Trim()
        For Each teil In {"entrance", "stock", "door"}
            If Text(customer, teil) <> "" Then adresse &= "/" & Text(customer, teil)
        Next
        ' Its result becomes KundNr on both the Auftrag and the buchvorgang row. This call runs
        ' before the transaction below and is not part of it.
        Dim kundNr = BrameVik.ImportKunden.ImportCustomer(system, "", name, Text(customer, "firstname"), Text(customer, "businessname"), adresse, 0,
                                                          Text(customer, "postcode"), Text(customer, "city"), Text(customer, "telephone"), "", "", "", "", "")

        ' Only "True" in any letter case means delivery; any other value, including a missing one,
        ' gives "Abholung".
        Dim delivery = Text(order, "delivery").Equals("True", StringComparison.OrdinalIgnoreCase)
        Dim auftrag As New Auftrag With {.Typ = TYP_AUFTRAG, .KundNr = kundNr, .Woher = system & ":orderid:" & externalOrderId,
                                         .TransportMethode = If(delivery, "Zustellung", "Abholung")}

        Using conn = FunctionsDB.NewMySQLConn(FunctionsDB.GetConnString)
            conn.Open()
            ' The article rows and the head row are committed together by the Commit below. An
            ' exception before that point leaves none of them committed.
            Dim trans = conn.BeginTransaction()
            ' FOR UPDATE locks within this transaction. IFNULL makes the first order of a Typ
            ' number 1, since MAX over no rows is NULL.
            Dim nextNummer = New MySqlCommand("SELECT IFNULL(MAX(Nummer), 0) + 1 FROM buchvorgang WHERE Typ=@Typ FOR UPDATE", conn, trans)
            nextNummer.Parameters.AddWithValue("@Typ", TYP_AUFTRAG)
            auftrag.Nummer = CInt(nextNummer.ExecuteScalar())

            Dim summe As Decimal = 0
            For Each product As DataRow In ds.Tables("product").Rows
                Dim stk = Betrag(Text(product, "number"))
                Dim bezeichnung = Text(product, "name")
                Dim preis = Betrag(Text(product, "price"))
                ' Collects the grandchildren of the product row through the DataSet's relations:
                ' first the product's child rows, then each of their child rows.
                Dim beilagen = product.Table.ChildRelations.Cast(Of DataRelation).SelectMany(Function(r) product.GetChildRows(r)) _
                                      .SelectMany(Function(info) info.Table.ChildRelations.Cast(Of DataRelation).SelectMany(Function(r) info.GetChildRows(r)))
                For Each beilage In beilagen
                    bezeichnung &= ", " & Text(beilage, "name")
                    ' A count below 1 counts as 1. For price 8.00 with extras 1.50 (count 2) and
                    ' 0.50 (count 0), the unit price is 8 + 3 + 0.5 = 11.50; with number 2, summe
                    ' grows by 23.00.
                    preis += Betrag(Text(beilage, "price")) * Math.Max(Betrag(Text(beilage, "count")), 1)
                Next
                summe += stk * preis
                Dim line As New MySqlCommand("INSERT INTO `buchvorgang-artikel` (Typ, Nummer, ArtNr, Bezeichnung, Stk, Preis_Brutto) VALUES (@Typ, @Nummer, @ArtNr, @Bezeichnung, @Stk, @Preis)", conn, trans)
                line.Parameters.AddWithValue("@Typ", TYP_AUFTRAG)
                line.Parameters.AddWithValue("@Nummer", auftrag.Nummer)
                ' A numeric productid is stored as an integer; anything else is stored as NULL.
                line.Parameters.AddWithValue("@ArtNr", If(IsNumeric(Text(product, "productid")), CObj(CInt(Text(product, "productid"))), DBNull.Value))
                ' Caps the description at 255 characters, however many extras were appended to it.
                line.Parameters.AddWithValue("@Bezeichnung", Left(bezeichnung, 255))
                line.Parameters.AddWithValue("@Stk", stk)
                line.Parameters.AddWithValue("@Preis", preis)
                line.ExecuteNonQuery()
            Next
            Dim lieferkosten = Betrag(Text(order, "deliverycosts"))
            Dim total = Betrag(Text(order, "total"))
            ' A nonzero total from the file wins. Otherwise, for example, summe 23.00 plus
            ' deliverycosts 2.50 gives 25.50.
            auftrag.SummeBrutto = If(total <> 0, total, summe + lieferkosten)

            ' The same timestamp fills both Datum and ErstelltAm, and every new order starts with
            ' Status 'NEU'.
            Dim cmd As New MySqlCommand("INSERT INTO buchvorgang (Typ, Nummer, KundNr, Datum, ErstelltAm, Woher, TransportMethode, ZahlungsMethode, Bezahlt, Notiz, SummeBrutto, Status) " &
                                        "VALUES (@Typ, @Nummer, @KundNr, @Datum, @Datum, @Woher, @TransportMethode, @ZahlungsMethode, @Bezahlt, @Notiz, @SummeBrutto, 'NEU')", conn, trans)
            cmd.Parameters.AddWithValue("@Typ", TYP_AUFTRAG)
            cmd.Parameters.AddWithValue("@Nummer", auftrag.Nummer)
            cmd.Parameters.AddWithValue("@KundNr", kundNr)
            cmd.Parameters.AddWithValue("@Datum", Now)
            cmd.Parameters.AddWithValue("@Woher", auftrag.Woher)
            cmd.Parameters.AddWithValue("@TransportMethode", auftrag.TransportMethode)
            cmd.Parameters.AddWithValue("@ZahlungsMethode", Text(order, "paymentmethod"))
            cmd.Parameters.AddWithValue("@Bezahlt", Text(order, "electronicallypaid").Equals("True", StringComparison.OrdinalIgnoreCase))
            ' The note comes from the customer row, not the order row, so it is "" when there is
            ' no customer table.
            cmd.Parameters.AddWithValue("@Notiz", Text(customer, "remarks"))
            cmd.Parameters.AddWithValue("@SummeBrutto", auftrag.SummeBrutto)
            cmd.ExecuteNonQuery()
            trans.Commit()
        End Using

        ' This runs after Commit, so an exception here is raised while the order and its lines are
        ' already stored.
        Dim vorgang As New IntraSellVorgang
        vorgang.Init(FunctionsDB.GetConnString)
        vorgang.SetVorgangEigenschaft(auftrag.Typ, CStr(auftrag.Nummer), "Zustellzeit", Text(order, "deliverytime"))
        Return auftrag
    End Function
End Class
