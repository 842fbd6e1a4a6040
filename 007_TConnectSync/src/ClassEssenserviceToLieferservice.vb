Imports Newtonsoft.Json.Linq
Imports IntraSell_DLL
Imports System.IO
Imports Newtonsoft.Json
Imports System.Globalization

''' <summary>
''' Turns a JSON order export into one Lieferservice XML file per order by filling placeholders in a
''' template, and remembers per instance which target files it has already handled.
''' </summary>
Public Class ClassEssenserviceToLieferservice
    Implements IConverter

    ''' <summary>
    ''' Holds the target paths this instance has handled across all Convert calls. A path in here is
    ''' skipped even if its file was deleted since, so only a new instance regenerates it.
    ''' </summary>
    Private geladeneDateien As List(Of String) = New List(Of String)

    ''' <summary>Orders whose order date is more than this many days old are left out; 0 keeps all.</summary>
    Public Property FilterTage As Integer

    ''' <summary>The folder is made absolute first: Mono maps backslashes consistently only in absolute paths.</summary>
    Public Sub Convert(targetFolder As String, inputJSONFilename As String, throwErrors As Boolean) Implements IConverter.Convert
        Convert(Path.GetFullPath(targetFolder), inputJSONFilename)
    End Sub

    ''' <summary>
    ''' Reads the JSON file at inputJSON and fills a fresh template copy for each entry of its
    ''' orders array, writing the result as orderKey.xml into targetFolder. Any exception ends the
    ''' whole run and is only logged, so orders handled before it keep their files.
    ''' </summary>
    Public Sub Convert(targetFolder As String, inputJSON As String)
        Try

            ModuleLog.WriteLog("Essenservice convert JSON to files in " + targetFolder)

            Dim objekt As JObject = JsonConvert.DeserializeObject(File.ReadAllText(inputJSON))

            Dim bestellungen As JArray = objekt.GetValue("orders")

            For Each order As JObject In bestellungen

                ' The template is read from the working directory again for every order, because
                ' placeholders are replaced in this string and cannot be reused for the next
                ' order.
                Dim order_template As String = File.ReadAllText("empty_lieferservice_template.xml")

                Dim orderKey As String = order("orderKey")

                ' For example, with FilterTage 3 an order dated five days ago is skipped. An
                ' unparsable orderDate becomes Now in TimestampToDate, so such an order is never
                ' filtered out.
                If FilterTage > 0 AndAlso TimestampToDate(order("orderDate")) < Now.AddDays(-FilterTage) Then
                    ModuleLog.WriteLog("Mjam Bestellung " + orderKey + " ist älter als " + CStr(FilterTage) + " Tage")
                    Continue For
                End If

                Dim zieldatei As String = targetFolder + "\" + orderKey + ".xml"

                ' The folder is resolved with a trailing separator and the file path is resolved
                ' fully. An orderKey with segments such as .. that lead outside the folder fails
                ' the prefix test and is skipped.
                Dim zielordnerVoll As String = Path.GetFullPath(targetFolder + "\")
                Dim zieldateiVoll As String = Path.GetFullPath(zieldatei)
                If Not zieldateiVoll.StartsWith(zielordnerVoll, StringComparison.OrdinalIgnoreCase) Then
                    ModuleLog.WriteLog("Mjam ungueltiger orderKey " + orderKey)
                    Continue For
                End If

                ' The path is recorded before the XML is built. If a later step throws, the path
                ' stays recorded and this instance will not try that order again.
                If geladeneDateien.Contains(zieldatei) Then
                    Continue For
                End If

                geladeneDateien.Add(zieldatei)

                ' A missing property yields Nothing, and Replace with Nothing removes the
                ' placeholder. A missing customer object, however, throws and ends the run.
                order_template = order_template.Replace("@restaurantid", CStr(order("restaurantId")))
                order_template = order_template.Replace("@newcustomer", "true")
                order_template = order_template.Replace("@source", CStr(order("platform")))
                order_template = order_template.Replace("@paymentreference", "")
                order_template = order_template.Replace("@paymentmethod", CStr(order("paymentMethod")))
                order_template = order_template.Replace("@paysexact", "true")
                order_template = order_template.Replace("@alternativeamount", "0")
                ' The Boolean is written as the text True or False. Only payment methods whose
                ' text contains Online count as electronically paid.
                order_template = order_template.Replace("@electronicallypaid", CStr(order("paymentMethod")).Contains("Online"))
                order_template = order_template.Replace("@customerbusinessname", CStr(order("customer")("company")))
                order_template = order_template.Replace("@customername", CStr(order("customer")("name")))
                order_template = order_template.Replace("@firstname", "")
                order_template = order_template.Replace("@lastname", "")
                order_template = order_template.Replace("@customertelephone", CStr(order("customer")("phoneNumber")))

                order_template = order_template.Replace("@deliveryarea", CStr(order("customer")("extraAddressInfo")))
                order_template = order_template.Replace("@postcode", CStr(order("customer")("postalCode")))
                order_template = order_template.Replace("@city", CStr(order("customer")("city")))
                order_template = order_template.Replace("@street", CStr(order("customer")("street")))
                order_template = order_template.Replace("@housenumber", CStr(order("customer")("streetNumber")))
                order_template = order_template.Replace("@entrance", CStr(order("customer")("building")))
                order_template = order_template.Replace("@stock", CStr(order("customer")("floor")))
                order_template = order_template.Replace("@door", CStr(order("customer")("door")))
                order_template = order_template.Replace("@customerremarks", CStr(order("remark")))

                Dim items As String = ""

                ' Each product becomes one product element. Its name fills both productid and
                ' name, and count fills number.
                For Each produkt As JToken In order("products")
                    Dim produkt_template As String = "<product>
<productid>@product_productid</productid>
<number>@product_number</number>
<name><![CDATA[@product_name]]></name>
<price>@product_price</price>
<categoryname><![CDATA[@product_categoryname]]></categoryname>
<sidedishesinfo>
@sidedishes
</sidedishesinfo>
</product>
"
                    produkt_template = produkt_template.Replace("@product_productid", CStr(produkt("name")))
                    produkt_template = produkt_template.Replace("@product_number", CStr(produkt("count")))
                    produkt_template = produkt_template.Replace("@product_name", CStr(produkt("name")))
                    produkt_template = produkt_template.Replace("@product_price", CStr(produkt("price")))
                    produkt_template = produkt_template.Replace("@product_categoryname", CStr(produkt("category")))

                    Dim sideDishes As String = ""

                    ' If there is no sideDishes array, the sidedishesinfo element stays empty.
                    If produkt("sideDishes") IsNot Nothing Then
                        For Each sideDish As JToken In produkt("sideDishes")

                            Dim sideDishTemp As String = "  <sidedish>
    <id></id>
    <name><![CDATA[@sidedish_name]]></name>
    <price>@sidedish_price</price>
  </sidedish>"


                            sideDishTemp = sideDishTemp.Replace("@sidedish_name", CStr(sideDish("name")))
                            sideDishTemp = sideDishTemp.Replace("@sidedish_price", CStr(sideDish("price")))
                            sideDishes += sideDishTemp

                        Next
                    End If

                    produkt_template = produkt_template.Replace("@sidedishes", sideDishes)

                    items += produkt_template
                Next


                ' Fees and discounts are appended as extra product lines with number 1, their
                ' value as price and the text of Systems.mjam as category, so they appear next to
                ' the ordered items.
                Dim fees As JToken = order("fees")
                If fees IsNot Nothing Then

                    For Each fee As JToken In order("fees")

                        Dim fee_template As String = "<product>
<productid>@product_productid</productid>
<number>@product_number</number>
<name><![CDATA[@product_name]]></name>
<price>@product_price</price>
<categoryname><![CDATA[@product_categoryname]]></categoryname>
</product>
"

                        fee_template = fee_template.Replace("@product_productid", CStr(fee("name")))
                        fee_template = fee_template.Replace("@product_number", 1)
                        fee_template = fee_template.Replace("@product_name", CStr(fee("name")))
                        fee_template = fee_template.Replace("@product_price", CStr(fee("value")))
                        fee_template = fee_template.Replace("@product_categoryname", Systems.mjam.ToString)

                        items += fee_template
                    Next

                End If

                Dim discounts As JToken = order("discounts")
                If discounts IsNot Nothing Then


                    For Each discount As JToken In order("discounts")

                        Dim discount_template As String = "<product>
<productid>@product_productid</productid>
<number>@product_number</number>
<name><![CDATA[@product_name]]></name>
<price>@product_price</price>
<categoryname><![CDATA[@product_categoryname]]></categoryname>
</product>
"

                        discount_template = discount_template.Replace("@product_productid", CStr(discount("name")))
                        discount_template = discount_template.Replace("@product_number", 1)
                        discount_template = discount_template.Replace("@product_name", CStr(discount("name")))
                        discount_template = discount_template.Replace("@product_price", CStr(discount("value")))
                        discount_template = discount_template.Replace("@product_categoryname", Systems.mjam.ToString)

                        items += discount_template
                    Next

                End If


                ' @products is filled only once items, fees and discounts have all been joined.
                order_template = order_template.Replace("@products", items)

                ' Subtotal and total both take totalPrice, and delivery costs are fixed at 0.
                order_template = order_template.Replace("@subtotal", CStr(order("totalPrice")))
                order_template = order_template.Replace("@deliverycosts", 0)
                ' @totalDiscount must be replaced before @total. Otherwise the @total replacement
                ' would also hit the start of @totalDiscount and leave the text Discount behind.
                order_template = order_template.Replace("@totalDiscount", CStr(order("totalDiscount")))
                order_template = order_template.Replace("@total", CStr(order("totalPrice")))

                Dim deliveryTime As DateTime = TimestampToDate(order("requestedDeliveryTime"))
                ' The dates are converted to text implicitly, so their format follows the current
                ' culture.
                order_template = order_template.Replace("@deliverytime", deliveryTime)
                order_template = order_template.Replace("@orderdate", TimestampToDate(order("orderDate")))

                ' @delivery must come last because it is a prefix of @deliveryarea, @deliverycosts
                ' and @deliverytime, and replacing it earlier would corrupt those. The value is
                ' True only when orderType is lieferung.
                order_template = order_template.Replace("@delivery", order("orderType") = "lieferung")


                ' An existing file is never overwritten, so a file from an earlier run keeps its
                ' content.
                If Not File.Exists(zieldatei) Then
                    ModuleLog.WriteLog("Mjam Create File " + zieldatei)

                    File.WriteAllText(zieldatei, order_template)
                Else
                    ModuleLog.WriteLog("File exists " + zieldatei)
                End If

            Next

        Catch ex As Exception
            ' Reached on any failure, such as a missing orders array or a missing template. The
            ' loop stops at that order.
            ModuleLog.WriteLog("Mjam Fehler beim lesen der Datei " + ex.Message)
            ModuleLog.WriteLog("Mjam " + ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Expects milliseconds since the Unix epoch in UTC, optionally wrapped in braces, and returns
    ''' local time. For example, {86400000} is one day after the epoch in UTC, shifted to the
    ''' machine's zone. ASAP returns Now, and any unparsable value also returns Now after being
    ''' logged.
    ''' </summary>
    Public Shared Function TimestampToDate(jToken As String) As DateTime
        Try
            If jToken = "ASAP" Then
                Return Now()
            Else
                Return (DateTime.SpecifyKind(DateTime.ParseExact("19700101", "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture), DateTimeKind.Utc).AddMilliseconds(Clean(jToken))).ToLocalTime
            End If
        Catch ex As Exception
            ModuleLog.WriteLog("Mjam TimestampToDate  " + ex.Message)
            Return Now()
        End Try

    End Function

    ''' <summary>
    ''' Strips braces so values like {123} parse as numbers. A Nothing argument throws here, and
    ''' TimestampToDate catches that.
    ''' </summary>
    Public Shared Function Clean(s As String)
        Return s.Replace("{", "").Replace("}", "")
    End Function
End Class
