' Binds Vorgang records from one form-lifetime context on load and disposes that context with the
' form.
Imports IntraSell_EF

Public Class Vorgangliste
    Dim connString = My.Resources.intrasell_daten_2_ConnectionString
    Dim context As New IntraSellContext(connString)

    Private Sub Vorgangliste_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' ToList runs the query immediately into an in-memory list.
        BindingSourceVorgaenge.DataSource = VorgangRepository.ListVorgang(context).ToList


    End Sub

    Private Sub Vorgangliste_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        context.Dispose()
    End Sub
End Class
