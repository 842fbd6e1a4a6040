Namespace IntraSell_DLL
''' <summary>
''' Commands travel by member name, so renaming a member breaks the parsing of text written with the
''' old name.
''' </summary>
Public Enum IntraSellCommands
    neu
    print
    abschliessen
    open
    info
    ''' <summary>The pop-up sends info, the listener waits for VorgangInfo: one command.</summary>
    VorgangInfo = info
    SendEmail
    VorgangStatus
End Enum

''' <summary>
''' A command for the program. Serialize writes "Class;command=x;Field=value…" with escaped
''' values; CommandSerializer.Deserialize rebuilds it.
''' </summary>
Public Class IntraSellCommand
    ''' <summary>
    ''' It defaults to neu, the value 0, when it is not set.
    ''' </summary>
    Public command As IntraSellCommands

    Public Overridable Function Serialize() As String
        ' The class name comes first so that Deserialize can pick the class. For example, a
        ' VorgangCommand with open, Typ "R" and Nummer "12" gives
        ' "IntraSellVorgangCommand;command=open;Typ=R;Nummer=12".
        Return Me.GetType.Name & ";command=" & command.ToString
    End Function

    Protected Shared Function Field(name As String, value As String) As String
        ' A Nothing value writes no field, so it comes back as Nothing; an empty string is written
        ' as "Name=" and comes back as "".
        If value Is Nothing Then Return ""
        ' Escaping keeps ';' and '=' inside values from splitting the text, so "a;b" is written as
        ' "a%3Bb".
        Return ";" & name & "=" & Uri.EscapeDataString(value)
    End Function
End Class

Public Class IntraSellVorgangCommand
    Inherits IntraSellCommand
    Public Typ As String
    Public Nummer As String

    Public Overrides Function Serialize() As String
        Return MyBase.Serialize() & Field("Typ", Typ) & Field("Nummer", Nummer)
    End Function
End Class

Public Class IntraSellVorgangInfoCommand
    Inherits IntraSellVorgangCommand
    Public Info As String

    Public Overrides Function Serialize() As String
        Return MyBase.Serialize() & Field("Info", Info)
    End Function
End Class

Public Class IntraSellVorgangStatusCommand
    Inherits IntraSellVorgangCommand
    Public Status As String

    Public Overrides Function Serialize() As String
        Return MyBase.Serialize() & Field("Status", Status)
    End Function
End Class

Public Class CommandSerializer
    ''' <summary>Rebuilds what Serialize wrote; a bare command name gives a plain IntraSellCommand.</summary>
    Public Shared Function Deserialize(ByVal text As String) As IntraSellCommand
        Dim parts = text.Split(";"c)
        ' A bare name such as "print" becomes a plain IntraSellCommand; Enum.Parse throws on an
        ' unknown name.
        If parts.Length = 1 Then
            Return New IntraSellCommand With {.command = CType([Enum].Parse(GetType(IntraSellCommands), text.Trim), IntraSellCommands)}
        End If
        Dim cmd As IntraSellCommand
        ' The class is chosen by exact type name. Any other name, such as "IntraSellCommand",
        ' gives the base class.
        Select Case parts(0)
            Case GetType(IntraSellVorgangInfoCommand).Name : cmd = New IntraSellVorgangInfoCommand
            Case GetType(IntraSellVorgangStatusCommand).Name : cmd = New IntraSellVorgangStatusCommand
            Case GetType(IntraSellVorgangCommand).Name : cmd = New IntraSellVorgangCommand
            Case Else : cmd = New IntraSellCommand
        End Select
        For Each part In parts.Skip(1)
            ' Values have '=' escaped, so the first '=' in a part is always the separator.
            Dim pos = part.IndexOf("="c)
            Dim value = Uri.UnescapeDataString(part.Substring(pos + 1))
            ' Field names not listed here are ignored.
            Select Case part.Substring(0, pos)
                Case "command" : cmd.command = CType([Enum].Parse(GetType(IntraSellCommands), value), IntraSellCommands)
                ' The cast needs the class chosen above to own the field. An Info field on an
                ' IntraSellVorgangCommand throws InvalidCastException.
                Case "Typ" : CType(cmd, IntraSellVorgangCommand).Typ = value
                Case "Nummer" : CType(cmd, IntraSellVorgangCommand).Nummer = value
                Case "Info" : CType(cmd, IntraSellVorgangInfoCommand).Info = value
                Case "Status" : CType(cmd, IntraSellVorgangStatusCommand).Status = value
            End Select
        Next
        Return cmd
    End Function
End Class
End Namespace
