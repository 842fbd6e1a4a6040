''' <summary>
''' A message or error dialog. With an Aktion, a second button shows its text and raises OnAktion.
''' </summary>
Public Class Achtung
    Inherits Form

    ''' <summary>
    ''' Raised only from ButtonAktion_Click, before Close, so handlers run while the dialog is still
    ''' open.
    ''' </summary>
    Public Event OnAktion()

    Friend LabelTitel As New Label With {.Dock = DockStyle.Top, .Height = 40, .Font = New Font("Microsoft Sans Serif", 14, FontStyle.Bold)}
    Friend TextBoxText As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical}
    Friend PanelButtons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 45, .FlowDirection = FlowDirection.RightToLeft}
    Friend WithEvents ButtonOK As New Button With {.Name = "ButtonOK", .Text = "OK", .AutoSize = True}
    Friend WithEvents ButtonAktion As New Button With {.Name = "ButtonAktion", .AutoSize = True, .Visible = False}

    Public Sub New()
        Text = "Achtung"
        ClientSize = New Size(500, 250)
        ' With RightToLeft flow, OK, which is added first, sits at the right edge and the action
        ' button sits to its left.
        PanelButtons.Controls.AddRange({ButtonOK, ButtonAktion})
        ' The docked controls are laid out in reverse order of adding. The Bottom panel and the
        ' Top label take their space first, and the Fill text box, added first, gets what remains.
        Controls.AddRange({TextBoxText, PanelButtons, LabelTitel})
    End Sub

    Public Sub ShowMessage(titel As String, text As String, aktion As Aktion)
        LabelTitel.Text = titel
        ' The colour is reset here because ShowError turns it red; without the reset, a dialog
        ' reused after an error would keep a red title.
        LabelTitel.ForeColor = SystemColors.ControlText
        TextBoxText.Text = text
        ' When aktion is Nothing, the action button is hidden and only OK remains.
        ButtonAktion.Visible = aktion IsNot Nothing
        If aktion IsNot Nothing Then ButtonAktion.Text = aktion.ButtonText
    End Sub

    Public Sub ShowError(titel As String, text As String, aktion As Aktion)
        ShowMessage(titel, text, aktion)
        ' The red is set after ShowMessage, because ShowMessage resets the colour.
        LabelTitel.ForeColor = Color.Red
    End Sub

    Private Sub ButtonAktion_Click(sender As Object, e As EventArgs) Handles ButtonAktion.Click
        RaiseEvent OnAktion()
        Close()
    End Sub

    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        Close()
    End Sub
End Class
