' Lets the user edit Vars rows through a binding navigator. One context lives as long as the form:
' its rows are loaded on Load, saved by the save button, and the context is disposed with the
' form.
Imports IntraSell_EF
Imports Microsoft.EntityFrameworkCore

Public Class VarsForm
    Private connString = My.Resources.intrasell_daten_2_ConnectionString
    Dim context As IntraSellContext = New IntraSellContext(connString)

    Private Sub VarsForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        context.Vars.Load()

        ' Binding to the context's tracked local cache lets grid edits reach SaveChanges without
        ' copying.
        VarsBindingSource.DataSource = context.Vars.Local.ToBindingList()

        ParentBindingNavigator.BindingSource = VarsBindingSource
        AddHandler BindingNavigatorSaveItem.Click, AddressOf BindingNavigatorSaveItem_Click
    End Sub

    Private Sub BindingNavigatorSaveItem_Click(sender As Object, e As EventArgs)
        Try
            context.SaveChanges()
        Catch ex As Exception
            MessageBox.Show("Ein Fehler ist passiert: " & ex.Message & vbCrLf & ex.StackTrace, "Fehler")
        End Try
    End Sub

    Private Sub VarsForm_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        context.Dispose()
    End Sub
End Class
