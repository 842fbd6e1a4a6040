' Collects response bodies while passing them through unchanged. FilterManager keeps one
' TestJsonFilter per request identifier in a shared dictionary, so the resource handler can find
' the same instance after loading. Each Filter call copies its input chunk to the output and
' appends it to DataAll.
Imports CefSharp
Imports BrameVik

Public Class FilterManager
	Private Shared dataList As New Dictionary(Of String, IResponseFilter)

	Public Shared Function CreateFilter(guid As String) As IResponseFilter
		Dim filter = New TestJsonFilter
		' Dictionary.Add throws if the identifier is already registered.
		dataList.Add(guid, filter)
		Return filter
	End Function
	Public Shared Function GetFilter(guid As String) As IResponseFilter

		If dataList.ContainsKey(guid) Then
			Return dataList(guid)
		End If
		Return Nothing
	End Function

	''' <summary>Forgets the filter once its request is complete, so the shared list does not grow.</summary>
	Public Shared Sub RemoveFilter(guid As String)
		dataList.Remove(guid)
	End Sub
End Class


Public Class TestJsonFilter : Implements CefSharp.IResponseFilter
	Public DataAll As New List(Of Byte)


	Public Function Filter(dataIn As IO.Stream, ByRef dataInRead As Long, dataOut As IO.Stream, ByRef dataOutWritten As Long) As FilterStatus Implements IResponseFilter.Filter
		Try

			If dataIn Is Nothing Then
				dataInRead = 0
				dataOutWritten = 0
				Return FilterStatus.Done
			End If

			dataInRead = dataIn.Length
			dataOutWritten = Math.Min(dataInRead, dataOut.Length)

			dataIn.CopyTo(dataOut)

			dataIn.Seek(0, IO.SeekOrigin.Begin)
			' A VB array bound of Length gives Length + 1 bytes, so the final byte stays zero and
			' is removed just below.
			Dim b(dataIn.Length) As Byte
			dataIn.Read(b, 0, b.Length)
			DataAll.AddRange(b)

			If DataAll.ElementAt(DataAll.Count - 1) = 0 Then
				DataAll.RemoveAt(DataAll.Count - 1)
			End If

			dataInRead = dataIn.Length
			dataOutWritten = dataIn.Length

			' Returning NeedMoreData keeps CEF calling with further chunks; a Nothing input marks
			' the end and returns Done.
			Return FilterStatus.NeedMoreData
		Catch ex As Exception
			ModuleMessages.HandleAppError(ex, NameOf(Filter), True)

			dataInRead = dataIn.Length
			dataOutWritten = dataIn.Length
			Return FilterStatus.Done
		End Try
	End Function

	Private Sub DumpToFile()
		Dim file = "dump" & DataAll.Count & ".json"
		IO.File.WriteAllBytes(file, DataAll.ToArray)
	End Sub


	Public Function InitFilter() As Boolean Implements IResponseFilter.InitFilter
		Return True
	End Function
	Public Sub Dispose() Implements IDisposable.Dispose

	End Sub
End Class
