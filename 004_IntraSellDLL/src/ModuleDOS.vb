Namespace IntraSell_DLL
Public Module ModuleDOS
    ''' <summary>
    ''' Full paths of the files in folder whose extension (without the dot) is extension; Nothing
    ''' when the folder does not exist.
    ''' </summary>
    Public Function ListFilesInFolder(ByVal folder As String, ByVal recursive As Boolean, ByVal extension As String) As String()
        If Not IO.Directory.Exists(folder) Then Return Nothing
        Dim files = IO.Directory.GetFiles(folder, "*", If(recursive, IO.SearchOption.AllDirectories, IO.SearchOption.TopDirectoryOnly))
        ' Paths written the Windows way (under Mono's MONO_IOMAP) keep their backslashes.
        If folder.Contains("\") Then files = files.Select(Function(f) folder & f.Substring(folder.Length).Replace(IO.Path.DirectorySeparatorChar, "\"c)).ToArray()
        Return files.Where(Function(f) String.Equals(IO.Path.GetExtension(f).TrimStart("."c), extension, StringComparison.OrdinalIgnoreCase)).ToArray()
    End Function

    ''' <summary>
    ''' The folder beside an "in" folder: only a whole "\in" folder is swapped for "\" &amp; name, so
    ''' "C:\intrasell\in\" gives "C:\intrasell\ok\" with "ok".
    ''' </summary>
    Public Function ReplaceInFolder(ByVal path As String, ByVal name As String) As String
        Return Text.RegularExpressions.Regex.Replace(path, "\\in(?=\\|$)", "\" & name)
    End Function
End Module
End Namespace
