' Acts as the main window: on load it opens a database context and shows how many Artikeln rows
' exist, and its menu entries open the other forms. Every handler wraps its work in Try/Catch and
' shows the exception message and stack trace in a message box, so errors do not propagate.
Imports IntraSell_EF

Public Class FormEF

    Dim connString = "Server=localhost; User ID=root; Password=<password>; Database=intrasell_daten_2"

    Private Sub FormEF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Each load builds a new context from the field's connection string. The Count query
            ' runs against the database, so a connection failure surfaces here and lands in the
            ' Catch.
            Dim context = New IntraSellContext(connString)

            lblAnzahlArtikel.Text = "Anzahl Artikel " & context.Artikeln.Count
        Catch ex As Exception
            MessageBox.Show("Ein Fehler ist passiert: " & ex.Message & vbNewLine & ex.StackTrace, "Fehler")
        End Try

    End Sub

    Private Sub ArtikellisteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArtikellisteToolStripMenuItem.Click
        Try
            ' ArtikelForm is the VB default instance, so repeated clicks reuse the same form while
            ' it stays open.
            ArtikelForm.Show()
        Catch ex As Exception
            MessageBox.Show("Ein Fehler ist passiert: " & ex.Message & vbNewLine & ex.StackTrace, "Fehler")
        End Try
    End Sub

    Private Sub VorganglisteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VorganglisteToolStripMenuItem.Click
        Try
            Vorgangliste.Show()
        Catch ex As Exception
            MessageBox.Show("Ein Fehler ist passiert: " & ex.Message & vbNewLine & ex.StackTrace, "Fehler")
        End Try
    End Sub

    Private Sub VorgangToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VorgangToolStripMenuItem.Click
        Try
            Vorgang.Show()
        Catch ex As Exception
            MessageBox.Show("Ein Fehler ist passiert: " & ex.Message & vbNewLine & ex.StackTrace, "Fehler")
        End Try
    End Sub

    Private Sub VarsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VarsToolStripMenuItem.Click
        Try
            VarsForm.Show()
        Catch ex As Exception
            MessageBox.Show("Ein Fehler ist passiert: " & ex.Message & vbNewLine & ex.StackTrace, "Fehler")
        End Try
    End Sub
End Class
