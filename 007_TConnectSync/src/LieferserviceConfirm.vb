Imports IntraSell_DLL

''' <summary>
''' Confirms a Lieferservice order the folder way: a confirmation file next to the tab's in-folder
''' (in "out" instead of "in"), named after the order.
''' </summary>
Public Class LieferserviceConfirm
    Public Shared Sub SendOrderStatus(orderID As String, info As String)
        Dim inFolder = New ClassSettings().Read(Systems.tconnect.ToString & "_in")
        If inFolder Is Nothing Then Exit Sub
        Dim outFolder = ModuleDOS.ReplaceInFolder(inFolder, "out")
        IO.Directory.CreateDirectory(outFolder)
        Dim file = IO.Path.Combine(outFolder, orderID & ".xml")
        IO.File.WriteAllText(file, New XElement("confirmation", New XElement("orderid", orderID), New XElement("info", info),
                                                New XElement("time", Now.ToString("yyyy-MM-ddTHH:mm:ss"))).ToString())
        ModuleLog.WriteLog("Lieferservice Bestätigung " & file)
    End Sub
End Class
