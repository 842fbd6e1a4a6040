Imports CefSharp

''' <summary>
''' Writes the string CEF hands back to Path, replacing any existing file.
''' </summary>
Friend Class StringVisitor : Implements IStringVisitor
	Property Path As String

	Sub New(ByRef path As String)
		Me.Path = path
	End Sub


	Public Sub Visit(ByVal str As String) Implements IStringVisitor.Visit
		System.IO.File.WriteAllText(Path, str)
	End Sub

#Region "IDisposable Support"
	Private disposedValue As Boolean ' Dient zur Erkennung redundanter Aufrufe.

	' IDisposable
	Protected Overridable Sub Dispose(disposing As Boolean)
		' Holds no resources, so disposing only sets the flag.
		If Not Me.disposedValue Then
			If disposing Then
			End If
		End If
		Me.disposedValue = True
	End Sub


	' Dieser Code wird von Visual Basic hinzugefügt, um das Dispose-Muster richtig zu implementieren.
	Public Sub Dispose() Implements IStringVisitor.Dispose
		' Ändern Sie diesen Code nicht. Fügen Sie oben in Dispose(disposing As Boolean) Bereinigungscode ein.
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
#End Region

End Class
