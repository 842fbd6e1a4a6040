Imports BrameVik
Imports IntraSell_DLL
Imports TConnectSync
Imports Xunit

''' <summary>The platform tabs against the stand-in (stubs/platform_server.py, started by the test command on port 8765).</summary>
Public Class PlatformTabsTests
    Private Const Standin As String = "http://127.0.0.1:8765"
    ''' <summary>
    ''' Every tab's in-folder lives under this one temp folder, which each test deletes.
    ''' </summary>
    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "plattformen")
    Private ReadOnly settings As New ClassSettings

    Public Sub New()
        TestDb.Use()
        ' This list also clears order properties and tasks, because the status test reads an order
        ' property and inserts order numbers directly.
        TestDb.Exec("DELETE FROM buchvorgang; DELETE FROM `buchvorgang-artikel`; DELETE FROM ofadressen; DELETE FROM `ofadressen-settings`; DELETE FROM buchvorgaengeeigenschaften; DELETE FROM tasks")
        For Each old In {folder, "in", "standin/posapi", "standin/hungrylama", "standin/appsmart"}
            If IO.Directory.Exists(old) Then IO.Directory.Delete(old, True)
        Next
        ' Received() reads this request log, so deleting it leaves only this test's calls in it.
        IO.File.Delete("standin/received.jsonl")
        ' The POSAPI URL keeps the <RestaurantId> placeholder; the log assertion shows it replaced
        ' by restaurant id 1.
        For Each kv In {"tconnect_POSAPI_api_url=" & Standin & "/posapi/orders/<RestaurantId>", "tconnect_POSAPI_sandbox=False",
                        "tconnect_POSAPI_restaurant_id=1", "tconnect_POSAPI_restaurant_username=pizzeria",
                        "hungrylama_api_url=" & Standin & "/hungrylama/order", "hungrylama_restaurant_id=49",
                        "appsmart_api_url=" & Standin & "/appsmart", "appsmart_token=T1", "vip_api_url=" & Standin & "/vip"}
            ' The key is everything before the first "="; the value is everything after it, so any
            ' later "=" stays in the value.
            settings.Write(kv.Split("="c)(0), kv.Substring(kv.IndexOf("="c) + 1))
        Next
        Main.ListPopUps.Clear()
    End Sub

    Private Shared Function JsonOrder(id As String) As String
        ' The key in Woher is built as <id>_k<id>, so id 901 gives "901_k901". The product has
        ' count 2 at 17.0, which HungryLama reads as a line total.
        Return "{""id"":""" & id & """,""orderKey"":""k" & id & """,""restaurantId"":""1"",""platform"":""web"",""paymentMethod"":""online"",""isPaid"":true," &
               """customer"":{""name"":""Huber"",""phoneNumber"":""0664 1"",""street"":""Gasse"",""streetNumber"":""2"",""postalCode"":""1010"",""city"":""Wien""}," &
               """remark"":"""",""products"":[{""id"":""10"",""category"":""Pizza"",""count"":2,""name"":""Pizza"",""price"":17.0}]," &
               """deliveryCosts"":2,""totalPrice"":19,""orderType"":""delivery"",""requestedDeliveryTime"":""2026-12-15T18:30:00Z"",""orderDate"":""2026-12-15T18:00:00Z""}"
    End Function

    Private Shared Sub Queue(platform As String, name As String, content As String)
        IO.Directory.CreateDirectory("standin/" & platform)
        ' Creates the platform folder on demand, so each test queues files only for the platforms
        ' it uses.
        IO.File.WriteAllText("standin/" & platform & "/" & name, content)
    End Sub

    ''' <summary>The tab, active, with its in-folder, loaded as FormStart loads it.</summary>
    Private Function Tab(Of T As {ucLieferservice, New})(prefix As String) As T
        ' The in-folder is folder\<prefix>\in\; the Essenservice/VIP test writes its files
        ' straight into these paths.
        settings.Write(prefix & "_in", folder & "\" & prefix & "\in\")
        settings.Write(prefix & "_aktiv", "True")
        Dim result As New T
        ' Lade must come after the writes above, so the tab picks up the in-folder and the active
        ' flag.
        result.Lade()
        Return result
    End Function

    Private Shared Function Count(woher As String) As Long
        ' The trailing % makes this a prefix match on Woher.
        Return CLng(TestDb.Scalar("select count(*) from buchvorgang where Woher like @p0", woher & "%"))
    End Function

    <Fact>
    Public Sub PlatformTabsImportQueuedOrdersOnce()
        Queue("posapi", "1.json", JsonOrder("901"))
        Queue("posapi", "2.json", JsonOrder("902"))
        Queue("hungrylama", "1.json", JsonOrder("77"))
        ' The AppSmart tab takes XML: the sample order gets <id>5501</id> right after <order>, and
        ' that id becomes the key in Woher.
        Queue("appsmart", "1.xml", IO.File.ReadAllText("sample_order.xml").Replace("<order>", "<order><id>5501</id>"))
        Dim posapi = Tab(Of ucLieferservice_POSAPI)("tconnect_POSAPI")
        Dim hungrylama = Tab(Of ucHungryLama)("hungrylama")
        Dim appsmart = Tab(Of ucAppSmart)("appsmart")
        Dim log = TestDb.Logged(Sub()
                                    ' Runs three rounds; the counts of 1 below show that no order
                                    ' is imported again in a later round.
                                    For i = 1 To 3
                                        For Each plugin As InterfaceSchnittstelle In {posapi, hungrylama, appsmart}
                                            If plugin.IsAktiv() Then plugin.FileImportCheck()
                                        Next
                                    Next
                                End Sub)
        Assert.Contains(log, Function(l) l.TrimEnd().EndsWith("POSAPI call " & Standin & "/posapi/orders/1")) ' the restaurant id, not the user name
        Assert.Equal(1L, Count("tconnectposapi:orderid:901_k901"))
        Assert.Equal(1L, Count("tconnectposapi:orderid:902_k902"))
        Assert.Equal(1L, Count("hungrylama:orderid:77_k77"))
        Assert.Equal(1L, Count("appsmart:orderid:5501"))
        ' Expects one pop-up per imported order: 2 POSAPI orders, 1 HungryLama order and 1
        ' AppSmart order make 4.
        Assert.Equal(4, Main.ListPopUps.Count)
        ' Bezahlt comes from isPaid true in JsonOrder.
        Assert.True(CBool(FunctionsVars.FirstRow("select Bezahlt from buchvorgang where Woher like 'tconnectposapi:orderid:901%'")))
        ' HungryLama's prices are per line: the converter divides them by the count.
        Assert.Equal(8.5D, CDec(FunctionsVars.FirstRow("select Preis_Brutto from `buchvorgang-artikel` a join buchvorgang v on a.Nummer=v.Nummer where v.Woher like 'hungrylama%'")))
    End Sub

    <Fact>
    Public Sub EssenserviceAndVipImportTheirFolders()
        Dim essenservice = Tab(Of ucEssenservice)("essenservice")
        Dim vip = Tab(Of ucVIP)("vip")
        ' Essenservice orders arrive wrapped in an "orders" array; the side dish priced 0 is still
        ' expected to appear in the article name.
        IO.File.WriteAllText(folder & "\essenservice\in\bestellung.json",
            "{""orders"":[{""orderKey"":""es1"",""restaurantId"":""1"",""paymentMethod"":""Online"",""customer"":{""name"":""Berger"",""street"":""Weg"",""streetNumber"":""3"",""postalCode"":""8010"",""city"":""Graz""}," &
            """products"":[{""id"":""11"",""count"":1,""name"":""Cola"",""price"":2.5,""sideDishes"":[{""name"":""Zitrone"",""price"":0}]},{""id"":""12"",""count"":1,""name"":""Wasser"",""price"":0,""modifiers"":[]}],""totalPrice"":2.5,""orderType"":""lieferung"",""requestedDeliveryTime"":""ASAP"",""orderDate"":""1765800000000""}]}")
        IO.File.Copy("sample_order.xml", folder & "\vip\in\6601.xml")
        essenservice.FileImportCheck()
        vip.FileImportCheck()
        ' Essenservice orders are stored with the mjam prefix in Woher.
        Assert.Equal(1L, Count("mjam:orderid:es1"))
        Assert.Equal("Cola, Zitrone", CStr(TestDb.Scalar("select Bezeichnung from `buchvorgang-artikel` where Bezeichnung like @p0", "Cola%")))
        ' The processed JSON stays in the in-folder with .converted appended, while the VIP XML
        ' moves to the sibling ok folder.
        Assert.True(IO.File.Exists(folder & "\essenservice\in\bestellung.json.converted"))
        Assert.Equal(1L, Count("VIP:orderid:6601"))
        Assert.True(IO.File.Exists(folder & "\vip\ok\6601.xml"))
    End Sub

    Private Shared Function Received() As String
        ' Returns an empty string when nothing was received, so the split below yields no lines.
        Return If(IO.File.Exists("standin/received.jsonl"), IO.File.ReadAllText("standin/received.jsonl"), "")
    End Function

    <Fact>
    Public Sub TimeButtonAndStatusReachThePlatforms()
        Call New ImportAuftragListener().Init()
        FunctionsVars.SetVarValue("POPUP_AUTOMATISCH_SCHLIESSEN", True)
        ' Each tuple holds the platform, the order key and the order number; Woher is built as
        ' platform:orderid:key.
        Dim orders = {("hungrylama", "77_k77", 9101), ("appsmart", "5501", 9102), ("VIP", "6601", 9103)}
        For Each o In orders
            ' The row is inserted with status NEU, which is why VIP's first query carries s=NEU.
            TestDb.Scalar("INSERT INTO buchvorgang (Typ, Nummer, Woher, Status) VALUES ('AU', @p0, @p1, 'NEU')", o.Item3, o.Item1 & ":orderid:" & o.Item2)
            Dim pop = PopUp.ShowPopUp(o.Item1, o.Item2, "AU", CStr(o.Item3), "Zustellung", Nothing)
            Ctl(Of Button)(pop, "Button45Min").PerformClick()
            ' Each platform gets two requests in this order: the 45-minute confirmation, then the
            ' ZUGESTELLT status.
            ModuleGlobal.RequestCommandDirekt(New IntraSellVorgangStatusCommand With {.command = IntraSellCommands.VorgangStatus, .Typ = "AU", .Nummer = CStr(o.Item3), .Status = "ZUGESTELLT"})
        Next
        ' Each recorded line is one JSON object with path, body and query.
        Dim lines = Received().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) Newtonsoft.Json.Linq.JObject.Parse(l)).ToList()
        Dim hungrylama = lines.Where(Function(l) CStr(l("path")) = "/hungrylama/order/status").Select(Function(l) Newtonsoft.Json.Linq.JObject.Parse(CStr(l("body")))).ToList()
        ' For HungryLama, the time change comes first, and ZUGESTELLT then maps to delivered.
        Assert.Equal({"confirmed_change_delivery_time", "delivered"}, hungrylama.Select(Function(b) CStr(b("status"))))
        ' HungryLama's id is the full key "77_k77", and its key is the part after the underscore,
        ' "k77".
        Assert.All(hungrylama, Sub(b) Assert.Equal("77_k77/k77", CStr(b("id")) & "/" & CStr(b("key"))))
        Dim zeit = Now.AddMinutes(45).ToUniversalTime()
        ' The expected time is now plus 45 minutes in UTC, with one minute of tolerance either
        ' side for the time the test takes.
        Assert.InRange(Date.Parse(CStr(hungrylama(0)("changedDeliveryTime"))).ToUniversalTime(), zeit.AddMinutes(-1), zeit.AddMinutes(1))
        Assert.StartsWith("HungryLama erfolgreich informiert", ModuleGlobal.intrasell.vorgang.GetVorgangEigenschaft("AU", "9101", "hungrylama"))
        Dim appsmart = lines.Where(Function(l) CStr(l("path")) = "/appsmart/order/order.php").Select(Function(l) CStr(l("query"))).ToList()
        ' AppSmart gets token a=T1 and order o=5501; the status call sends m=0 Minuten, with the
        ' space encoded as %20.
        Assert.Equal({"a=T1&o=5501&ak=Accepted&m=45%20Minuten&p=IntraSell", "a=T1&o=5501&ak=Accepted&m=0%20Minuten&p=IntraSell"}, appsmart)
        Dim vip = lines.Where(Function(l) CStr(l("path")) = "/vip/order/order.php").Select(Function(l) CStr(l("query"))).ToList()
        ' VIP gets the same calls, without a token but with s set to the order status at the time
        ' of each call.
        Assert.Equal({"o=6601&ak=Accepted&m=45%20Minuten&s=NEU&p=IntraSell", "o=6601&ak=Accepted&m=0%20Minuten&s=ZUGESTELLT&p=IntraSell"}, vip)
    End Sub

    <Fact>
    Public Sub PosapiConfirmBuildsTheStatusMessages()
        Dim log = TestDb.Logged(Sub()
                                    Dim confirm As New LieferservicePOSAPIConfirm
                                    confirm.SendOrderStatus("901_k901", "KUECHE")
                                    confirm.SendOrderStatus("901_k901", "storniert")
                                    ' The unknown status produces no message, so the five calls
                                    ' yield the three messages asserted below.
                                    confirm.SendOrderStatus("901_k901", "unbekannt")
                                    confirm.SendOrderZustellzeit("901_k901", "nach Wunsch")
                                    ' A key without an underscore logs "SendOrderZustellzeit
                                    ' Fehler" instead of sending a message.
                                    confirm.SendOrderZustellzeit("ohneKey", "20")
                                End Sub)
        ' Message lines are those containing {"id"; the JSON is parsed from the first "{" on.
        Dim messages = log.Where(Function(l) l.Contains("{""id""")).Select(Function(l) Newtonsoft.Json.Linq.JObject.Parse(l.Substring(l.IndexOf("{")))).ToList()
        Assert.Equal({"kitchen", "error", "confirmed_change_delivery_time"}, messages.Select(Function(m) CStr(m("status"))))
        ' "901_k901" is split into id "901" and key "k901", unlike HungryLama, which keeps the
        ' full key as its id.
        Assert.All(messages, Sub(m) Assert.Equal("901/k901", CStr(m("id")) & "/" & CStr(m("key"))))
        ' "Zustellung " is put in front of the given text.
        Assert.Equal("Zustellung nach Wunsch", CStr(messages(2)("text")))
        Assert.Single(log, Function(l) l.Contains("SendOrderZustellzeit Fehler"))
        ' All three status messages go to this fixed status URL, not to tconnect_POSAPI_api_url.
        Assert.Equal(3, log.Where(Function(l) l.Contains("call https://posapi.takeaway.com/1.0/status")).Count())
    End Sub
End Class
