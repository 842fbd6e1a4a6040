''' <summary>
''' Base form of the programs' windows: a binding navigator at the top (with a save button) and a
''' closing button at the bottom right. The closing button raises Verlassen when the form handles
''' it; otherwise it closes the form.
''' </summary>
Public Class AbstractForm
    Inherits Form

    Public Event Verlassen()

    Protected WithEvents ButtonSchliessen As New Button With {.Name = "ButtonSchliessen", .Text = "Schließen", .Size = New Size(60, 50), .Location = New Point(1191, 659),
                                                            .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
    Public ParentBindingNavigator As New BindingNavigator(True) With {.Dock = DockStyle.Top, .AutoSize = False, .Height = 39}
    Public BindingNavigatorSaveItem As New ToolStripButton("Speichern") With {.DisplayStyle = ToolStripItemDisplayStyle.Text}

    Public Sub New()
        ParentBindingNavigator.Items.Add(BindingNavigatorSaveItem)
        ClientSize = New Size(1264, 720)
        Controls.Add(ButtonSchliessen)
        Controls.Add(ParentBindingNavigator)
    End Sub

    Private Sub ButtonSchliessen_Click(sender As Object, e As EventArgs) Handles ButtonSchliessen.Click
        If VerlassenEvent IsNot Nothing Then
            RaiseEvent Verlassen()
        Else
            Close()
        End If
    End Sub
End Class
