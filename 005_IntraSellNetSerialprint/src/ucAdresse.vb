Imports MySql.Data.MySqlClient

''' <summary>
''' Address panel: setting IDNR loads that customer from ofadressen and shows the postal address
''' (company, name, street, postcode and town). An unknown IDNR leaves the panel empty.
''' </summary>
Public Class ucAdresse
    Inherits UserControl

    ''' <summary>
    ''' AutoSize lets the label grow with the number of address lines LadeAdresse returns, from none
    ''' up to four.
    ''' </summary>
    Private LabelAdresse As New Label With {.Name = "LabelAdresse", .Location = New Point(60, 60), .AutoSize = True,
                                            .Font = New Font("Microsoft Sans Serif", 14)}
    Private _idnr As Integer

    Public Sub New()
        BackColor = Color.White
        Controls.Add(LabelAdresse)
    End Sub

    Public Property IDNR As Integer
        Get
            Return _idnr
        End Get
        Set(value As Integer)
            _idnr = value
            ' Zero clears the label without touching the database. Any other value runs a new
            ' query on every set, even when the value is unchanged.
            LabelAdresse.Text = If(value = 0, "", LadeAdresse(value))
        End Set
    End Property

    Private Shared Function LadeAdresse(idnr As Integer) As String
        Using conn As New MySqlConnection(My.Settings.intrasell_daten_2ConnectionString)
            conn.Open()
            Dim cmd As New MySqlCommand("SELECT Firma, Vorname, Name, Adresse, PLZ, Ort FROM ofadressen WHERE IDNR=@IDNR", conn)
            cmd.Parameters.AddWithValue("@IDNR", idnr)
            Using reader = cmd.ExecuteReader()
                ' No matching row gives an empty string, so an unknown IDNR leaves the panel
                ' blank, just like IDNR 0.
                If Not reader.Read() Then Return ""
                ' feld turns a NULL column into an empty string and trims the value, so the joins
                ' below only ever see strings.
                Dim feld = Function(name As String) If(reader.IsDBNull(reader.GetOrdinal(name)), "", reader.GetString(name)).Trim()
                ' Name and town parts are joined and then trimmed. With Vorname empty and Name
                ' "Huber", the line is "Huber" with no leading space; with both empty, it becomes
                ' "".
                Dim zeilen = {feld("Firma"), (feld("Vorname") & " " & feld("Name")).Trim(), feld("Adresse"), (feld("PLZ") & " " & feld("Ort")).Trim()}
                ' Empty lines are dropped before joining, so a missing Firma or Adresse leaves no
                ' blank line in the label.
                Return String.Join(vbCrLf, zeilen.Where(Function(z) z <> ""))
            End Using
        End Using
    End Function
End Class
