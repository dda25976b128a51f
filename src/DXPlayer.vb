' Plays one sound file at a time through DirectSound for a host form. SoundFileLocation must be
' called before Play, because Play does nothing until a buffer has loaded. Play starts the buffer
' and a 200 ms timer. Each tick checks the play cursor, and when it reads 0 the class clears
' IsPlaying and raises SoundFinished. StopPlay rewinds the buffer and stops the timer, so a manual
' stop never raises the event.
Option Strict On

Imports Microsoft.DirectX.DirectSound

Public Class DXPlayer

    Private ReadOnly HostForm As Form
    Private ApplicationBuffer As SecondaryBuffer
    Private ApplicationDevice As Device
    Private PathSoundFile As String = (String.Empty)
    ''' <summary>
    ''' True from Play until StopPlay, a tick that sees the end, or a failed load.
    ''' </summary>
    Public IsPlaying As Boolean = False

    Public Event SoundFinished As EventHandler

    Private WithEvents objTimer As New Timer

    Public Sub New(ByVal host As Form)
        HostForm = host
        objTimer.Interval = 200
        Try
            ApplicationDevice = New Device
            ' Priority cooperation is tied to the host form's window.
            ApplicationDevice.SetCooperativeLevel(HostForm, CooperativeLevel.Priority)
        Catch ex As Exception
            ' After this message the application ends, so no instance continues without a device.
            MessageBox.Show("Unable to create sound device.")
            End
        End Try

    End Sub

    Public Sub SoundFileLocation(ByVal Path As String)
        ' The old buffer is stopped before it is replaced.
        If Not ApplicationBuffer = Nothing Then ApplicationBuffer.Stop()
        PathSoundFile = Path
        ' A sound that was playing is not followed when the new file fails to load.
        If Not LoadSoundFile(PathSoundFile) Then objTimer.Stop() : IsPlaying = False
    End Sub

    ''' <summary>
    ''' The previous buffer is released first; on failure no buffer is left, so Play does nothing.
    ''' </summary>
    Private Function LoadSoundFile(ByVal name As String) As Boolean

        Try
            If Not ApplicationBuffer = Nothing Then ApplicationBuffer.Dispose()
            ApplicationBuffer = New SecondaryBuffer(name, ApplicationDevice)
        Catch ex As Exception
            ApplicationBuffer = Nothing
            MessageBox.Show("Unable to load sound FX File " & name, "DX Player")
            Return (False)
        End Try

        Return (True)

    End Function

    Public Sub Play()
        If ApplicationBuffer Is Nothing Then Exit Sub
        ' Flag Default plays once without looping, so the cursor eventually stops.
        ApplicationBuffer.Play(0, BufferPlayFlags.Default)
        objTimer.Start()
        IsPlaying = True
    End Sub

    Public Sub StopPlay()
        If ApplicationBuffer Is Nothing Then Exit Sub
        ApplicationBuffer.Stop()
        ' Rewinding makes the next Play start from the beginning.
        ApplicationBuffer.SetCurrentPosition(0)
        objTimer.Stop()
        IsPlaying = False
    End Sub

    Private Sub objTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles objTimer.Tick
        ' A play cursor at 0 is treated as the end of the sound. The first check runs 200 ms after
        ' Play, when the cursor has normally moved on.
        If ApplicationBuffer.PlayPosition = 0 Then
            objTimer.Stop()
            IsPlaying = False
            RaiseEvent SoundFinished(Me, EventArgs.Empty)

        End If
    End Sub

End Class
