' Edits articles in a grid through one EF Core context that lives as long as the form. The load
' button fills the context and binds its tracked articles to the grid, the save button writes
' those edits and reloads, and disposing the form disposes the context.
Imports Microsoft.EntityFrameworkCore
Imports IntraSell_EF

Public Class ArtikelForm

    Dim connString = My.Resources.intrasell_daten_2_ConnectionString
    Dim context As New IntraSellContext(connString)
    ''' <summary>
    ''' Nothing is loaded here, so the grid stays empty until the load button runs LoadData.
    ''' </summary>
    Private Sub ArtikelForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Sub LoadData()
        context.ArtikelKategorien.Load()
        context.Artikeln.Load()


        ' The binding list follows the context's tracked articles, so grid adds, edits and deletes
        ' reach SaveChanges.
        ArtikelBindingSource.DataSource = context.Artikeln.Local.ToBindingList
    End Sub
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub ButtonSpeichern_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        Try

            context.SaveChanges

            LoadData()
        Catch ex As Exception
            ' The edits stay tracked, so they can be corrected and saved again.
            MessageBox.Show("Ein Fehler ist passiert: " & ex.Message & vbCrLf & ex.StackTrace, "Fehler")
        End Try
    End Sub

    Private Sub ButtonLade_Click(sender As Object, e As EventArgs) Handles ButtonLade.Click
        Try

            LoadData()
        Catch ex As Exception
            MessageBox.Show("Ein Fehler ist passiert: " & ex.Message & vbCrLf & ex.StackTrace, "Fehler")
        End Try
    End Sub

    Private Sub ArtikelForm_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        context.Dispose()
    End Sub
End Class
