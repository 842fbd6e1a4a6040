''' <summary>Converts a platform's JSON file into order files in targetFolder.</summary>
Public Interface IConverter
    Sub Convert(targetFolder As String, inputJSONFilename As String, throwErrors As Boolean)
End Interface
