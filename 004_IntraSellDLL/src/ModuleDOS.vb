Namespace IntraSell_DLL
Public Module ModuleDOS
    ''' <summary>
    ''' Full paths of the files in folder whose extension (without the dot) is extension; Nothing
    ''' when the folder does not exist.
    ''' </summary>
    Public Function ListFilesInFolder(ByVal folder As String, ByVal recursive As Boolean, ByVal extension As String) As String()
        If Not IO.Directory.Exists(folder) Then Return Nothing
        Dim files = IO.Directory.GetFiles(folder, "*", If(recursive, IO.SearchOption.AllDirectories, IO.SearchOption.TopDirectoryOnly))
        Return files.Where(Function(f) String.Equals(IO.Path.GetExtension(f).TrimStart("."c), extension, StringComparison.OrdinalIgnoreCase)).ToArray()
    End Function
End Module
End Namespace
