' Edits one stored record of type "AU", number 10094, through a single Entity Framework context
' that lives as long as the form. Load fetches the record, the load button binds its header and
' lines, the add button appends a line, and save writes every tracked change. The add button
' relies on the binding the load button sets up.
Imports Microsoft.EntityFrameworkCore
Imports IntraSell_EF

Public Class Vorgang

    Dim connString As String = My.Resources.intrasell_daten_2_ConnectionString
    ''' <summary>
    ''' Keeping one context for the whole form keeps the loaded record tracked, so SaveChanges later
    ''' writes edits made through the bindings.
    ''' </summary>
    Dim context As New IntraSellContext(connString)
    Dim aktuellerVorgang As IntraSell_EF.Vorgang


    Private Sub Vorgang_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Runs once per form, so ButtonLade only rebinds this same tracked object.
        aktuellerVorgang = VorgangRepository.LadeVorgang(context, "AU", 10094)

    End Sub


    Private Sub ButtonLade_Click(sender As Object, e As EventArgs) Handles ButtonLade.Click

        VorgangBindingSource.DataSource = aktuellerVorgang
        ArtikelnBindingSource.DataSource = aktuellerVorgang.Positionen
        ' Mono's DataGridView keeps the column bindings it made at design time: bound anew, it shows the lines' values.
        dgvArtikeln.DataSource = Nothing
        dgvArtikeln.DataSource = ArtikelnBindingSource

    End Sub

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        Try
            ' If saving fails, the message is shown and the tracked changes stay unsaved.
            context.SaveChanges()
        Catch ex As Exception
            MessageBox.Show("Ein Fehler ist passiert: " & ex.Message & vbCrLf & ex.StackTrace, "Fehler")
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim newItem As New IntraSell_EF.VorgangArtikel()

        ' The new Id follows the highest line Id, so lines 1 and 3 give Id 4.
        newItem.Id = aktuellerVorgang.Positionen.Select(Function(p) p.Id).DefaultIfEmpty(0).Max() + 1
        ' Typ and Nummer are copied so the line points to the current record.
        newItem.Typ = aktuellerVorgang.Typ
        newItem.Nummer = aktuellerVorgang.Nummer
        newItem.ArtNr = 1
        newItem.Bezeichnung = "BLA"
        newItem.Preis_Brutto = 123

        ' The line goes into the list bound by ButtonLade, and the grid refreshes.
        ArtikelnBindingSource.Add(newItem)

    End Sub

    Private Sub Vorgang_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' The context is released together with the form that created it.
        context.Dispose()
    End Sub
End Class
