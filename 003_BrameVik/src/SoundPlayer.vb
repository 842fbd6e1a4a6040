Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading
Public Class SoundPlayer

    Dim form As Form


    Public Sub New(ByRef form As Form)
        Me.form = form
    End Sub

    Private Sub VolumeUp()
        ' The command goes in the high word of lParam: 10 * &H10000 = &HA0000. SendMessage waits
        ' until the window has handled it.
        SendMessage(form.Handle, WM_APPCOMMAND, New IntPtr(&H30292), New IntPtr(APPCOMMAND_VOLUME_UP * &H10000L))
    End Sub

    Private Sub VolumeDown()
        SendMessage(form.Handle, WM_APPCOMMAND, New IntPtr(&H30292), New IntPtr(APPCOMMAND_VOLUME_DOWN * &H10000L))
    End Sub

    Private Sub Mute()
        SendMessage(form.Handle, WM_APPCOMMAND, New IntPtr(&H200EB0), New IntPtr(APPCOMMAND_VOLUME_MUTE * &H10000L))
    End Sub

    Private Sub Play(soundFile As String)
        ' A missing file is skipped silently, and the relative name resolves against the current
        ' working directory.
        If System.IO.File.Exists(soundFile) Then
            My.Computer.Audio.Play(soundFile, AudioPlayMode.Background)
        End If
    End Sub

    Public Sub SoundPlayRing()
        Play("telephone-ring.wav")
    End Sub
    Public Sub SoundPlayBeep()
        Play("Beep.wav")
    End Sub
    Public Sub SoundPlayBell()
        Play("Bell.wav")
    End Sub

    ''' <summary>
    ''' Eine Tonfolge abspielen. Für ein durchgehendes Abspielen beachte das Play-Pause Verhältnis
    ''' </summary>
    ''' <param name="Repeats">Wie oft Wiederholen</param>
    ''' <param name="Pause">Delay zwischen den Wiederholungen in Millisekunden</param>
    ''' <param name="SetVolumeUp">Soll vor dem Abspielen die Lautstärke hochgesetzt werden. Damit das ab und eingehängte Headphone erkannt wird, sollte die Lautstärke immer ein wenig gestupst werden</param>
    Public Sub SoundPlay(Repeats As Integer, Pause As Integer, SetVolumeUp As Boolean)
        If SetVolumeUp Then
            VolumeUp()
        End If
        For i As Integer = 1 To Repeats
            SoundPlayBell()
            ' Background playback returns at once, and a new Play stops the current sound, so a
            ' Pause shorter than the file cuts each bell short. Sleep blocks the calling thread
            ' for Repeats times Pause milliseconds.
            Threading.Thread.Sleep(Pause)
        Next
    End Sub

    Private Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As UInteger, ByVal wParam As IntPtr,
    ByVal lParam As IntPtr) As IntPtr

    Const WM_APPCOMMAND As UInteger = &H319
    Const APPCOMMAND_VOLUME_UP As UInteger = 10
    Const APPCOMMAND_VOLUME_DOWN As UInteger = 9
    Const APPCOMMAND_VOLUME_MUTE As UInteger = 8

End Class
