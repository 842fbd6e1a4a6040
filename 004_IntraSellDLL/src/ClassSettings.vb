Namespace IntraSell_DLL
''' <summary>
''' The program's local settings: key=value lines in settings.txt in the program's folder, read
''' fresh on every call and shared by all instances.
''' </summary>
Public Class ClassSettings
    ''' <summary>
    ''' Read(Parameter) uses each member's name as the key, so a renamed member no longer finds its
    ''' line in settings.txt.
    ''' </summary>
    Public Enum Parameter
        tconnect_POSAPI_api_url
        tconnect_POSAPI_api_key
        tconnect_POSAPI_restaurant_id
        tconnect_POSAPI_restaurant_username
        tconnect_POSAPI_restaurant_password
    End Enum

    ''' <summary>
    ''' The path is built from the program's folder, not the working directory; the field is Shared,
    ''' so changing it affects every instance.
    ''' </summary>
    Public Shared SettingsFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "settings.txt")

    Private Function Load() As Dictionary(Of String, String)
        Dim values As New Dictionary(Of String, String)
        If IO.File.Exists(SettingsFile) Then
            For Each line In IO.File.ReadAllLines(SettingsFile)
                Dim pos = line.IndexOf("="c)
                ' A line is split at its first '=', so "a=b=c" gives key "a" and value "b=c".
                ' Lines without '=' or starting with '=' are skipped, nothing is trimmed, and a
                ' later duplicate key overwrites an earlier one.
                If pos > 0 Then values(line.Substring(0, pos)) = line.Substring(pos + 1)
            Next
        End If
        Return values
    End Function

    ''' <summary>The stored value, Nothing when the key is missing.</summary>
    Public Function Read(ByVal key As String) As String
        Dim value As String = Nothing
        Load().TryGetValue(key, value)
        Return value
    End Function

    Public Function Read(ByVal key As Parameter) As String
        Return Read(key.ToString)
    End Function

    Public Function ReadBoolean(ByVal key As String) As Boolean
        Dim value = Read(key)
        ' Only "True", compared after trimming and ignoring case, counts as True; "1", "yes" or a
        ' missing key give False.
        Return value IsNot Nothing AndAlso value.Trim.Equals("True", StringComparison.OrdinalIgnoreCase)
    End Function

    Public Sub Write(ByVal key As String, ByVal value As String)
        ' The lock covers the whole load-change-save, so two writes in this process cannot drop
        ' each other's key.
        SyncLock GetType(ClassSettings)
            Dim values = Load()
            ' Line breaks become spaces, because a break would split the value over lines and the
            ' rest would be read as another key. Nothing is stored as "".
            values(key) = If(value, "").Replace(vbCr, " ").Replace(vbLf, " ")
            ' The whole file is rewritten from the loaded pairs, so lines that Load skipped are
            ' not written back.
            IO.File.WriteAllLines(SettingsFile, values.Select(Function(kv) kv.Key & "=" & kv.Value))
        End SyncLock
    End Sub
End Class
End Namespace
