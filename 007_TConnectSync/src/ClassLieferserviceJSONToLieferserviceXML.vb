Imports IntraSell_DLL
Imports BrameVik
Imports Newtonsoft.Json.Linq
Imports System.IO

Public Class ClassLieferserviceJSONToLieferserviceXML


    ''' <summary>
    ''' Paths of the XML files this instance has already produced; ConvertOrder skips any order
    ''' whose target path is listed here, so a repeat is caught only within the life of one
    ''' instance.
    ''' </summary>
    Private geladeneDateien As List(Of String)
    Private extractVorgangTConnect As ExtractVorgangTConnect


    Public Sub New()
        geladeneDateien = New List(Of String)
        extractVorgangTConnect = New ExtractVorgangTConnect
    End Sub

    ' konvertiert eine json datei mit einem lieferdienstauftrag zu einer lieferXML Datei
    Public Function Convert(ByVal targetFolder As String, ByVal inputJSONFile As String) As List(Of String)

        Dim resultFilelist As New List(Of String)

        ' Each failure inside this block is logged and ends the conversion early, so the caller
        ' gets whatever was added up to that point, possibly an empty list.
        Try
            IntraSell_DLL.ModuleLog.WriteLog("Lieferservice POSAPI convert JSON to file in " + targetFolder)

            ' convert whole JSON to DOM
            Dim jsonstring = File.ReadAllText(inputJSONFile)


            ' convert text to object model
            Try
                ' The text is first tried as a top-level array; each element becomes one
                ' hungrylama order and the method returns at once, so the tconnectposapi branches
                ' below never see array input.
                Dim objectModel As Object
                objectModel = Newtonsoft.Json.JsonConvert.DeserializeObject(jsonstring)
                If TypeOf (objectModel) Is JArray Then

                    For Each jToken As JToken In CType(objectModel, JArray)
                        ' ConvertOrder returns Nothing for repeats and failures, and that Nothing
                        ' is added as is, so callers must skip Nothing entries in the list.
                        resultFilelist.Add(ConvertOrder(targetFolder, CType(jToken, JObject), Systems.hungrylama))
                    Next

                    Return resultFilelist

                End If


            Catch ex As Exception
                ' Parse errors here are only logged; control falls through to the object-based
                ' branches, which parse the same text again.
                IntraSell_DLL.ModuleLog.WriteLog("Lieferservice POSAPI Fehler beim lesen der HungryLama Datei " & ex.Message)
            End Try

            ' This is a substring test on the raw text, not a key lookup. A wrapper object yields
            ' one file per element of its orders array; otherwise the whole text is read as a
            ' single order.
            If jsonstring.Contains("orders") Then

                Dim orders = CType(Newtonsoft.Json.JsonConvert.DeserializeObject(jsonstring), JObject)


                For Each json As JToken In orders("orders")

                    '"orders": [
                    '    {
                    '        "id": "123445678",
                    '        "key": "1be14c80-96e1-472b-bade-8e088b60a01d",
                    resultFilelist.Add(ConvertOrder(targetFolder, CType(json, JObject), Systems.tconnectposapi))
                Next
            Else
                Dim order = CType(Newtonsoft.Json.JsonConvert.DeserializeObject(jsonstring), JObject)
                resultFilelist.Add(ConvertOrder(targetFolder, order, Systems.tconnectposapi))
            End If


        Catch ex As Exception
            IntraSell_DLL.ModuleLog.WriteLog("Lieferservice POSAPI Fehler beim lesen der Datei " & ex.Message)
            IntraSell_DLL.ModuleLog.WriteLog("Lieferservice POSAPI " & ex.StackTrace)
        End Try

        Return resultFilelist

    End Function

    ''' <summary>
    ''' Fills the template by plain placeholder replacement and writes the XML to targetFolder.
    ''' Returns the file path, or Nothing if the path was already produced by this instance or any
    ''' step throws.
    ''' </summary>
    Public Function ConvertOrder(ByVal targetFolder As String, order As JObject, system As Systems) As String
        Try
            IntraSell_DLL.ModuleLog.WriteLog(system & " convert JSON to file in " + targetFolder)

            Dim result As String

            ' leeres template laden
            result = File.ReadAllText("empty_lieferservice_template.xml")

            ' file name

            Dim orderId As String = order("id")
            Dim orderKey As String = order("orderKey")
            ' The file name joins id and orderKey, e.g. id 123445678 and key abc give
            ' 123445678_abc.xml. The character check keeps the name from reaching into other
            ' folders.
            orderId = orderId & "_" & orderKey
            If orderId.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then
                Throw New ArgumentException("Ungültige Auftragsnummer für Dateinamen: " & orderId)
            End If
            ' targetFolder is concatenated directly, so it must already end with a path separator.
            Dim targetfile = targetFolder & orderId & ".xml"
            Dim debugFile = targetFolder & orderId & ".json.debug"

            Try
                ' The debug copy is written before the duplicate check, so it is rewritten even
                ' for an order that is then skipped.
                File.WriteAllText(debugFile, Newtonsoft.Json.JsonConvert.SerializeObject(order))
            Catch ex As Exception
                IntraSell_DLL.ModuleLog.WriteLog(system & " Fehler beim Erstellen der Debug Datei " & ex.Message)
            End Try

            If geladeneDateien.Contains(targetfile) Then
                Return Nothing
            End If
            geladeneDateien.Add(targetfile)

            result = result.Replace("@restaurantid", CStr(order("restaurantId")))

            result = result.Replace("@newcustomer", "true")
            result = result.Replace("@source", CStr(order("platform")))
            result = result.Replace("@paymentmethod", CStr(order("paymentMethod")))
            result = result.Replace("@alternativeamount", "0")
            ' True when isPaid is the boolean true or the string "true" in any case; the Boolean
            ' is inserted as its VB text, True or False.
            result = result.Replace("@electronicallypaid", (LCase(CStr(order("isPaid"))) = "true"))
            result = result.Replace("@customerbusinessname", CStr(order("customer")("companyName")))
            result = result.Replace("@customername", CStr(order("customer")("name")))
            ' The full customer name goes into lastname; firstname is always left empty.
            result = result.Replace("@firstname", "")
            result = result.Replace("@lastname", CStr(order("customer")("name")))
            result = result.Replace("@customertelephone", CStr(order("customer")("phoneNumber")))
            result = result.Replace("@street", CStr(order("customer")("street")))
            result = result.Replace("@housenumber", CStr(order("customer")("streetNumber")))
            result = result.Replace("@postcode", CStr(order("customer")("postalCode")))
            result = result.Replace("@deliveryarea", "")
            result = result.Replace("@city", CStr(order("customer")("city")))
            result = result.Replace("@entrance", CStr(order("customer")("extraAddressInfo")))

            result = result.Replace("@stock", "")
            result = result.Replace("@door", "")
            result = result.Replace("@customerremarks", CStr(order("remark")))

            Dim products = ""

            For Each product In order("products")

                '"products": [
                '    {
                '        "id": "product_0",
                '        "category": "Boxen",
                '        "count": 1,
                '        "name": "Mediterrane Wraps Pizza-Box gross",
                '        "price": 9.10,
                '        "remark": "ohne Käsesauce"
                '    },
                Dim categoryname As String = product("category")

                Dim productxml = "<product>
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

                productxml = productxml.Replace("@product_productid", CStr(product("id")))
                productxml = productxml.Replace("@product_number", CStr(product("count")))
                Dim remark = ""
                Try
                    remark = product("remark")
                    ' A missing remark gives Nothing, which VB treats as equal to "", so nothing
                    ' is appended; any conversion error is swallowed. With a remark the name
                    ' becomes e.g. "Pizza-Box gross Wunsch: ohne Käsesauce".
                    If remark <> "" Then remark = " Wunsch: " & remark
                Catch ex As Exception

                End Try

                productxml = productxml.Replace("@product_name", CStr(product("name")) & remark)
                ' FixPrice turns a hungrylama line total into a unit price, e.g. price 9.10 with
                ' count 2 gives 4.55; tconnectposapi prices pass through unchanged.
                productxml = productxml.Replace("@product_price", FixPrice(product("price"), product("count"), system))
                productxml = productxml.Replace("@product_categoryname", categoryname)
                Dim sidedishxml = ""
                If product("sideDishes") IsNot Nothing Then

                    For Each sidedish In product("sideDishes")
                        Dim sdxml = "  <sidedish>
    <id>@sidedish_id</id>
    <count>@sidedish_count</count>
    <name><![CDATA[@sidedish_name]]></name>
    <price>@sidedish_price</price>
  </sidedish>"
                        sdxml = sdxml.Replace("@sidedish_id", CStr(sidedish("id")))
                        sdxml = sdxml.Replace("@sidedish_count", CStr(sidedish("count")))
                        sdxml = sdxml.Replace("@sidedish_name", CStr(sidedish("name")))
                        ' Side dish prices are copied only for hungrylama; for every other system
                        ' each side dish is written with price 0.
                        If system = Systems.hungrylama Then
                            sdxml = sdxml.Replace("@sidedish_price", CStr(sidedish("price")))
                        Else
                            sdxml = sdxml.Replace("@sidedish_price", "0")
                        End If


                        sidedishxml &= sdxml
                    Next

                End If

                ' The side dish placeholders are replaced inside sdxml before it is inserted, so
                ' no placeholder survives into the product block.
                productxml = productxml.Replace("@sidedishes", sidedishxml)

                products &= productxml
            Next

            If order("discounts") IsNot Nothing Then
                ' Each discount becomes an extra product line with id Rabatt and category
                ' Gebühren, carrying its price unchanged, e.g. -0.60, so the discount lowers the
                ' sum of the lines.
                For Each discount In order("discounts")

                    ' "discounts": [
                    '    {
                    '        "type": "discount_general_exact",
                    '        "name": "Promo 2x3 Euro",
                    '        "count": 1,
                    '        "price": -0.60
                    '    },
                    Dim discountxml = "<product>
<productid>@product_productid</productid>
<number>@product_number</number>
<name><![CDATA[@product_name]]></name>
<price>@product_price</price>
<categoryname><![CDATA[@product_categoryname]]></categoryname>
</product>
"
                    discountxml = discountxml.Replace("@product_productid", "Rabatt")
                    discountxml = discountxml.Replace("@product_number", CStr(discount("count")))
                    discountxml = discountxml.Replace("@product_name", CStr(discount("name")))
                    discountxml = discountxml.Replace("@product_price", CStr(discount("price")))
                    discountxml = discountxml.Replace("@product_categoryname", "Gebühren")
                    products &= discountxml
                Next

            End If
            ' The product blocks are fully filled before they are inserted, so this replacement
            ' adds no new placeholders to result.
            result = result.Replace("@products", products)

            result = result.Replace("@subtotal", CStr(order("total")))

            result = result.Replace("@deliverycosts", CStr(order("deliveryCosts")))
            result = result.Replace("@total", CStr(order("totalPrice")))

            ' Now is the fallback if the field is missing or cannot be converted. Because Now is
            ' already local, ToLocalTime leaves it unchanged, while a parsed UTC time is shifted
            ' to local time.
            Dim deliverytime = Now

            Try
                deliverytime = order("requestedDeliveryTime")
            Catch ex As Exception

            Finally
                result = result.Replace("@deliverytime", deliverytime.ToLocalTime)
            End Try

            Dim orderdate = Now

            Try

                orderdate = order("orderDate")
            Catch ex As Exception

            Finally
                result = result.Replace("@orderdate", orderdate.ToLocalTime)
            End Try

            Try
                ' The plain @delivery placeholder is replaced last. Doing it earlier would also
                ' cut into @deliveryarea, @deliverycosts and @deliverytime. A pickup order gives
                ' False, any other type gives True, and an error leaves the placeholder in place.
                Dim delivery = order("orderType") = "pickup"
                result = result.Replace("@delivery", Not delivery)
            Catch ex As Exception

            End Try

            ' An existing file is never overwritten, but its path is still returned as a success.
            If Not File.Exists(targetfile) Then
                IntraSell_DLL.ModuleLog.WriteLog("Lieferservice POSAPI Create File " & targetfile)

                File.WriteAllText(targetfile, result)
            Else
                IntraSell_DLL.ModuleLog.WriteLog("File exists " & targetfile)
            End If

            Return targetfile

        Catch ex As Exception
            IntraSell_DLL.ModuleLog.WriteLog(system & " Fehler beim Lesen der Datei " & ex.Message)
            IntraSell_DLL.ModuleLog.WriteLog(system & " " & ex.StackTrace)
        End Try


        Return Nothing

    End Function

    ''' <summary>
    ''' Any conversion failure, including a zero count for hungrylama (Decimal division throws),
    ''' makes the price 0 instead of failing the order.
    ''' </summary>
    Private Function FixPrice(ByVal price As JToken, count As JToken, system As Systems) As Decimal

        Try
            Dim decPrice = CDec(price)
            Dim decCount = CDec(count)

            If system = Systems.hungrylama Then
                ' preis auf Einzelpreis bringen
                Return decPrice / decCount
            End If
            ' preis von TConnect ist richtig
            Return decPrice

        Catch ex As Exception
            Return 0
        End Try

    End Function


    Public Shared Function UTCStringToDate(jToken As String) As Date

        ' Date.Parse uses the current culture; a string ending in Z comes back converted to local
        ' time.
        Return Date.Parse(jToken)
    End Function

    ''' <summary>
    ''' Converts every JSON file in sourceFolder into XML in that same folder and hands each result
    ''' to extractVorgangTConnect.LoadFile. A file is renamed afterwards whether or not it loaded,
    ''' so failed files are not retried.
    ''' </summary>
    Public Sub ConvertAndLoadAllFilesInFolder(sourceFolder As String, system As String, interfaceSchnittstelle As InterfaceSchnittstelle)
        Dim files = ModuleDOS.ListFilesInFolder(sourceFolder, False, "json")

        For Each filename In files

            If File.Exists(filename) Then
                Try
                    Dim xmlFromJSON = ""
                    Dim json As JObject = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JObject)(File.ReadAllText(filename))
                    xmlFromJSON = ConvertOrder(sourceFolder, json, system)

                    If xmlFromJSON IsNot Nothing Then

                        extractVorgangTConnect.LoadFile(xmlFromJSON, system, interfaceSchnittstelle, True)
                    End If

                Catch ex As Exception
                    IntraSell_DLL.ModuleLog.WriteLog(ex)
                    ModuleMessages.HandleAppError(ex)
                End Try

                ' Any older .converted file of the same name is removed first, because File.Move
                ' throws when the target exists.
                File.Delete(filename & ".converted")
                File.Move(filename, filename & ".converted")

            End If
        Next

    End Sub

End Class
