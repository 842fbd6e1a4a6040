' Reads a named manifest resource from an assembly as text and returns all of it. The overloads
' differ only in which assembly they search, and GetEmbeddedResource2 passes the executing
' assembly to the two-argument overload.
Imports System.Reflection
Imports System.IO

Public Class ReadRessource

    Public Function GetEmbeddedResource(ByVal name As String) As String
        ' Uses the assembly that defines this object's runtime type, which may differ from this
        ' class's assembly when a subclass calls it.
        Dim currentAssembly As Assembly = Assembly.GetAssembly(Me.GetType)
        Dim reader As StreamReader = New StreamReader(currentAssembly.GetManifestResourceStream(name))

        GetEmbeddedResource = reader.ReadToEnd()
        reader.Close()
    End Function

    Public Function GetEmbeddedResource2(ByVal name As String) As String
        Return GetEmbeddedResource(Reflection.Assembly.GetExecutingAssembly, name)
    End Function

    Public Function GetEmbeddedResource(ByVal assembly As Assembly, ByVal name As String) As String

        Dim ResString As String = ""
        ' An unknown name yields Nothing here, so the StreamReader constructor throws rather than
        ' returning an empty string.
        Using StrmStmt As Stream = assembly.GetManifestResourceStream(name)
            Using ReadStmt As New StreamReader(StrmStmt)
                ResString = ReadStmt.ReadToEnd
                ReadStmt.Close()
            End Using
            StrmStmt.Close()
        End Using

        Return ResString

    End Function
End Class
