' Converter that only logs the name of each input file it receives.
Imports IntraSell_DLL

Public Class OrderOpenWorker : Implements TConnectSync.IConverter
    Public Sub Convert(targetFolder As String, inputJSONFilename As String, throwErrors As Boolean) Implements TConnectSync.IConverter.Convert
        ModuleLog.WriteLog("Got " & inputJSONFilename)
    End Sub
End Class
