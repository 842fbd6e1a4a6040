Imports CefSharp.WinForms
Imports IntraSell_DLL
Imports TConnectSync
Imports Xunit

''' <summary>MjamBrowser against the portal stand-in (stubs/platform_server.py on port 8765).</summary>
Public Class MjamBrowserTests
    ' MjamResourceRequestHandler converts into c:\mjam\in, relative to the working directory.
    Private ReadOnly mjamIn As String = Environment.CurrentDirectory & "/c:\mjam\in\"
    ''' <summary>
    ''' Settings store the tests write into before any tab or browser is created; the mjam_in,
    ''' mjam_tage and mjam_aktiv keys written here are the ones the assertions depend on.
    ''' </summary>
    Private ReadOnly settings As New ClassSettings

    ''' <summary>
    ''' Each test starts with empty order and address tables and fresh folders, so files or rows
    ''' left by an earlier test cannot be counted as converted or imported here.
    ''' </summary>
    Public Sub New()
        TestDb.Use()
        TestDb.Exec("DELETE FROM buchvorgang; DELETE FROM `buchvorgang-artikel`; DELETE FROM ofadressen; DELETE FROM `ofadressen-settings`")
        ' "c:" is removed as a relative directory, because the converted path lands under the
        ' working directory, as the comment on mjamIn says.
        For Each old In {"c:", "in", "standin/mjam"}
            If IO.Directory.Exists(old) Then IO.Directory.Delete(old, True)
        Next
        ' The browser test counts the deliveries_*.json files in the working directory, so the
        ' count must start at zero.
        For Each alt In IO.Directory.GetFiles(".", "deliveries_*.json")
            IO.File.Delete(alt)
        Next
        IO.Directory.CreateDirectory("c:/mjam/in")
        IO.Directory.CreateDirectory("standin/mjam")
        settings.Write("mjam_in", mjamIn)
        ' This is the two-day window: Queue("neu", 1) falls inside it and Queue("alt", 3) falls
        ' outside, which the browser test asserts.
        settings.Write("mjam_tage", "2")
        ' Pop-ups from earlier tests would break the Single() assertion in the tab test.
        TestDb.Main.ListPopUps.Clear()
    End Sub

    Private Shared Sub Queue(orderKey As String, tageAlt As Integer)
        ' The order date is given in Unix milliseconds, moved back tageAlt days from now; tageAlt
        ' 0 gives the current instant and tageAlt 3 gives about 259,200,000 ms earlier.
        Dim orderDate = CLng((Date.UtcNow.AddDays(-tageAlt) - New Date(1970, 1, 1)).TotalMilliseconds)
        ' Writes one JSON file per order, named by its order key, and the converted XML is
        ' expected under the same key, so mj1 becomes mj1.xml.
        IO.File.WriteAllText("standin/mjam/" & orderKey & ".json",
            "{""orderKey"":""" & orderKey & """,""restaurantId"":""1"",""paymentMethod"":""Online"",""customer"":{""name"":""Mjam Kunde"",""street"":""Platz"",""streetNumber"":""7"",""postalCode"":""1020"",""city"":""Wien""}," &
            """products"":[{""count"":1,""name"":""Curry"",""price"":12.5,""category"":""Indisch""}],""totalPrice"":12.5,""orderType"":""lieferung"",""requestedDeliveryTime"":""ASAP"",""orderDate"":""" & orderDate & """}")
    End Sub

    Private Shared Function Converted() As String()
        ' Returns bare file names, so the assertions can compare against arrays such as
        ' {"mj1.xml"}.
        Return IO.Directory.GetFiles("c:/mjam/in", "*.xml").Select(Function(f) IO.Path.GetFileName(f)).ToArray()
    End Function

    <Fact>
    Public Sub MjamTabStartsTheBrowserAndImportsTheDeliveries()
        Queue("mj1", 0)
        ' Both switches are reset in Finally, so later tests do not start the browser.
        settings.Write("mjam_aktiv", "True")
        settings.Write("mjam_aktiv_restaurant_partner", "True")
        Dim tab As New ucMjam
        Try
            tab.Lade()
            ' The deadline is 60 seconds; the loop ends on success or timeout, and a timeout shows
            ' up as a mismatch in the next assertion.
            Dim bis = Now.AddSeconds(60)
            ' The browser runs in its own process: wait until the order file is written completely.
            While Not Converted().Any(Function(f) IO.File.ReadAllText("c:/mjam/in/" & f).TrimEnd().EndsWith("</order>")) AndAlso Now < bis
                Threading.Thread.Sleep(200)
            End While
            Assert.Equal({"mj1.xml"}, Converted())
            ' The import runs only once the XML is complete; it must create exactly one AU order
            ' whose Woher carries the key mj1.
            tab.FileImportCheck()
            Assert.Equal("AU", TestDb.Main.ListPopUps.Single().intraSellOrder.Typ)
            Assert.Equal(12.5D, CDec(FunctionsVars.FirstRow("select SummeBrutto from buchvorgang where Woher='mjam:orderid:mj1'")))
        Finally
            ' Under Mono the process is named mono-sgen, so KillMjamBrowser does not find it.
            For Each p In Process.GetProcesses().Where(Function(x) IO.File.Exists("/proc/" & x.Id & "/cmdline"))
                ' Reading /proc works only on Linux; on other systems no process passes the filter
                ' above.
                If IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("MjamBrowser.exe") Then p.Kill()
            Next
            settings.Write("mjam_aktiv", "False")
            settings.Write("mjam_aktiv_restaurant_partner", "False")
        End Try
    End Sub

    <Fact>
    Public Sub BrowserConvertsRecentOrdersOnceAndSkipsEmptyResponses()
        Queue("neu", 1)
        Queue("alt", 3)
        ' Ctl finds the browser control on a new form, and loading its own Address triggers the
        ' fetch whose response gets converted.
        Dim browser = Ctl(Of ChromiumWebBrowser)(New MjamBrowser.FormMjamBrowser(), "ChromiumWebBrowser")
        browser.Load(browser.Address)
        ' Only "neu" (one day old) is inside the two-day window, so "alt" (three days old)
        ' produces no XML.
        Assert.Equal({"neu.xml"}, Converted())
        IO.File.Delete("c:/mjam/in/neu.xml")
        ' The second load after deleting neu.xml must not convert "neu" again, which shows each
        ' order is converted once.
        browser.Load(browser.Address)
        Assert.Empty(Converted())
        ' Each of the two loads left one deliveries_ file.
        Assert.Equal(2, IO.Directory.GetFiles(".", "deliveries_*.json").Length)
        IO.Directory.Delete("standin/mjam", True)
        ' With the queue folder gone, this load adds no deliveries_ file, so the count stays at 2.
        browser.Load(browser.Address)
        Assert.Equal(2, IO.Directory.GetFiles(".", "deliveries_*.json").Length)
    End Sub

    <Fact>
    Public Sub PortalWorkerHandsOrdersResponsesToOrderOpenWorker()
        Dim log = TestDb.Logged(Sub()
                                    Dim worker As New MjamBrowser.MjamPortalRestarantWorker()
                                    ' The worker supplies both the start URL and the request
                                    ' handler; only the log is checked afterwards.
                                    Dim browser As New ChromiumWebBrowser(worker.GetLoginURL()) With {.RequestHandler = worker.GetRequestHandler()}
                                    browser.Load(browser.Address)
                                End Sub)
        Dim got = log.Where(Function(l) l.Contains("Got deliveries_")).ToList()
        Assert.Single(got)
        ' Everything after "deliveries_" in the log line is taken as the file name, and that file
        ' must hold the Orders page.
        Assert.Contains("<h1>Orders</h1>", IO.File.ReadAllText(got(0).Substring(got(0).IndexOf("deliveries_")).Trim()))
    End Sub
End Class
