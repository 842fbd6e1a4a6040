' Carries an Email inside a command whose kind is set to SendEmail when it is constructed.
Imports IntraSell_DLL
Public Class IntraSellGotEmailCommand
    Inherits IntraSellCommand
    Public Property Email As IntraSell_DLL.Email
    Public Sub New()
        MyBase.New()
        Me.command = IntraSell_DLL.IntraSellCommands.SendEmail
    End Sub
    ''' <summary>
    ''' Returns only the command's text, so the Email property is not part of the output.
    ''' </summary>
    Public Overrides Function Serialize() As String
        Return Me.command.ToString
    End Function

End Class
