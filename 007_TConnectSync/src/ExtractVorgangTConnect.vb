' Reads an XML order file from an inbox folder named "in", books it as a sales order through
' ImportVorgang, and files the source into sibling "ok" or "nok" folders. LoadFile and
' LoadFileNonUIThread run on the caller's thread. LoadFileBackground packs the same arguments into
' LoadFileArgs and runs the same method on a Task. The instance remembers every path it has
' attempted, so a repeated path is not imported again. On success an ExternalOrder goes to
' FormStart.ListPopUps and NewOrderLoaded is raised; on failure the error is logged, listed,
' mailed and the file moved to "nok".
Imports System.IO
Imports System.Threading.Tasks
Imports BrameVik
Imports IntraSell_DLL
Imports IntraSell_Net_Web_Data_DLL
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Xml
Imports System.Xml.Serialization

Public Class ExtractVorgangTConnect
    ''' <summary>
    ''' Handlers run on whichever thread is doing the load, so after LoadFileBackground they run on
    ''' the task's thread.
    ''' </summary>
    Public Event NewOrderLoaded(order As ExternalOrder)

    ''' <summary>
    ''' Paths are added before the import runs, so failed files count as seen too. Paths are
    ''' compared as exact strings, so another spelling of the same path counts as new.
    ''' </summary>
    Dim geladeneDateien As New List(Of String)
    Dim importVorgang As New ImportVorgang

    Public Sub LoadFile(filename As String, system As String, interfaceSchnittstelle As InterfaceSchnittstelle, rethrowException As Boolean)
        LoadFileNonUIThread(filename, system, interfaceSchnittstelle, rethrowException)
    End Sub
    Public Class LoadFileArgs
        Public Property filename As String
        Public Property system As String
        Public Property interfaceSchnittstelle As InterfaceSchnittstelle
        Public Property rethrowException As Boolean
    End Class
    ''' <summary>
    ''' The task is started but not returned, so an exception rethrown under rethrowException stays
    ''' inside the task and never reaches this caller.
    ''' </summary>
    Public Sub LoadFileBackground(filename As String, system As String, interfaceSchnittstelle As InterfaceSchnittstelle, rethrowException As Boolean)
        Dim args As New LoadFileArgs
        args.filename = filename
        args.system = system
        args.interfaceSchnittstelle = interfaceSchnittstelle
        args.rethrowException = rethrowException
        Dim t As New Task(AddressOf LoadFileNonUIThreadTask, args)
        t.Start()
    End Sub
    Private Sub LoadFileNonUIThreadTask(args As LoadFileArgs)
        LoadFileNonUIThread(args.filename, args.system, args.interfaceSchnittstelle, args.rethrowException)
    End Sub
    Public Sub LoadFileNonUIThread(filename As String, system As String, interfaceSchnittstelle As InterfaceSchnittstelle, rethrowException As Boolean)
        Try
            IntraSell_DLL.ModuleLog.WriteLog(system & "-> Lade Datei " & filename)

            ' Every later ok/nok target is built by replacing "\in\", e.g. "C:\data\in\4711.xml"
            ' becomes "C:\data\ok\4711.xml", so the path must contain that segment.
            If Not filename.Contains("\in\") Then
                Throw New Exception(String.Format("Die Datei {0} ist nicht im Verzeichnis 'in'!", filename))
            End If
            ' A repeated path is deleted from the inbox only when a copy already sits in ok or
            ' nok. Otherwise it stays where it is and nothing else happens.
            If geladeneDateien.Contains(filename) Then
                Dim okFilepath = filename.Replace("\in\", "\ok\")
                If File.Exists(okFilepath) Then
                    IntraSell_DLL.ModuleLog.WriteLog(system & "-> Lösche Datei " & filename & ", weil bereits in OK.")
                    File.Delete(filename)
                End If
                Dim nokFilepath = filename.Replace("\in\", "\nok\")
                If File.Exists(nokFilepath) Then
                    IntraSell_DLL.ModuleLog.WriteLog(system & "-> Lösche Datei " & filename & ", weil bereits in NOK.")
                    File.Delete(filename)
                End If
                Exit Sub
            Else
                geladeneDateien.Add(filename)
            End If

            Dim fileinfo As New FileInfo(filename)
            ' Relative to the current working directory, not to the inbox.
            If Directory.Exists("in") = False Then Directory.CreateDirectory("in")
            ' Creates the ok and nok folders up front, so the moves at the end have a target.
            CreateSourceMoveDirectories(filename)

            ' A working copy goes into a relative "in" folder under the current directory. The
            ' source stays in the inbox until it is moved below. An older copy is overwritten in the
            ' copy itself: under Mono, File.Exists does not find a relative path written with a
            ' backslash, but File.Copy does.
            Dim destinationFilename = "in\" & fileinfo.Name
            File.Copy(filename, destinationFilename, True)

            Dim ds As New DataSet
            ' InferSchema builds the tables from the XML structure itself, so the tables and
            ' columns depend on the file's shape.
            ds.ReadXml(destinationFilename, XmlReadMode.InferSchema)

            ' For example, "4711.xml" gives "4711". Replace is case-sensitive and removes every
            ' ".xml" in the name.
            Dim externalOrderId = fileinfo.Name.Replace(".xml", "")
            Dim sellOrder = importVorgang.buchVorgang_Create_Auftrag(ds, system, externalOrderId)
            ' A null result still counts as success: nothing is shown, but the file is moved to
            ' ok.
            If Not FunctionsDB.IsNull(sellOrder) Then
                Dim externalOrder As New ExternalOrder
                With externalOrder
                    ' Points at the working copy in the relative "in" folder, not at the inbox
                    ' file.
                    .externalFile = destinationFilename
                    .externalOrderId = externalOrderId
                    .system = system
                    .intraSellOrder = sellOrder
                    .interfaceSchnittstelle = interfaceSchnittstelle
                End With
                FormStart.ListPopUps.Add(externalOrder)

                RaiseEvent NewOrderLoaded(externalOrder)
            Else
                'Ich möchte kein Popup-Fenster mehr, denn es erscheint bei Übertragungen die den AuftragsDBID=0 übertragen, obwohl Positionen vorhanden sind.
            End If

            IntraSell_DLL.ModuleLog.WriteLog(system & "-> OK " & filename)
            Dim okFile = filename.Replace("\in\", "\ok\")
            ' File.Move fails when the target exists, so an earlier ok copy of the same name is
            ' removed first.
            If File.Exists(okFile) Then File.Delete(okFile)
            File.Move(filename, okFile)
        Catch ex As Exception
            ' The same text becomes the mail subject and the entry in FormStart.ListErrors.
            Dim logMsg As String = String.Format("Datei {0} vom System {1} konnte nicht verarbeitet werden. Ursache: {2}.", filename, system, ex.Message)
            FormStart.ListErrors.Add(logMsg)

            Dim errorMail As String = ""

            ' Parts are joined with no separator between them.
            errorMail &= system & "-> ERROR:" & logMsg
            errorMail &= system & "-> ERROR:" & ex.Message
            errorMail &= system & "-> ERROR:" & ex.StackTrace
            ' A file that is missing or locked cannot be read here either; the report goes on without it.
            Try
                errorMail &= system & "-> ERROR:" & File.ReadAllText(filename)
            Catch ex2 As Exception
            End Try
            If Not ex.InnerException Is Nothing Then
                errorMail &= system & "-> ERROR:" & ex.InnerException.Message
                errorMail &= system & "-> ERROR:" & ex.InnerException.StackTrace
            End If
            IntraSell_DLL.ModuleLog.WriteLog(errorMail)

            Try
                Dim kundenNotifizierung As New ServiceSMS.KundenNotifizierung()
                kundenNotifizierung.EmailBetreff = FunctionsVars.VarValue("FIRMA") & " " & logMsg
                kundenNotifizierung.Nachricht = errorMail

                ErrorMailer.SendSync(kundenNotifizierung)

            Catch ex2 As Exception
                IntraSell_DLL.ModuleLog.WriteLog(system & "-> ERROR:" & ex2.Message)
            End Try

            Try
                IntraSell_DLL.ModuleLog.WriteLog(system & "-> NOK " & filename)
                ' If a nok file of the same name already exists, the move throws and is logged,
                ' and the file stays in the inbox.
                File.Move(filename, filename.Replace("\in\", "\nok\"))
                ' Without an "in" folder the target is the file itself, which must not be deleted.
                If filename.Contains("\in\") Then File.Delete(filename)
            Catch ex2 As Exception
                IntraSell_DLL.ModuleLog.WriteLog(system & "-> ERROR:" & ex2.Message)
            End Try

            ' Throw ex rethrows only after logging, mailing and moving are done.
            If rethrowException Then Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Derives the ok and nok siblings of the file's folder and creates whichever is missing.
    ''' </summary>
    Private Sub CreateSourceMoveDirectories(filePath As String)

        Dim dirName = Path.GetDirectoryName(filePath)
        ' For example, "C:\x\in" becomes "C:\x\ok"; only a whole "in" folder is swapped, not "C:\intrasell".
        Dim dirNameOk As String = ModuleDOS.ReplaceInFolder(dirName, "ok")
        If Directory.Exists(dirNameOk) = False Then Directory.CreateDirectory(dirNameOk)
        Dim dirNameNok As String = ModuleDOS.ReplaceInFolder(dirName, "nok")
        If Directory.Exists(dirNameNok) = False Then Directory.CreateDirectory(dirNameNok)
    End Sub
End Class
