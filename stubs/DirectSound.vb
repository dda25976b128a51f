' Stand-in for Managed DirectX's Microsoft.DirectX.DirectSound (Device, SecondaryBuffer,
' CooperativeLevel, BufferPlayFlags), only the members DXPlayer uses. No sound is output: a
' SecondaryBuffer reads the .wav file's RIFF header (fmt byte rate, data length) and its play
' position advances with real time while it plays, as DirectSound's would.

Imports System.Diagnostics
Imports System.IO

Namespace Global.Microsoft.DirectX.DirectSound

    Public Enum CooperativeLevel
        Priority = 2
    End Enum

    Public Enum BufferPlayFlags
        [Default] = 0
    End Enum

    Public Class Device
        ' No sound is output, so there is no level to keep.
        Public Sub SetCooperativeLevel(ByVal owner As System.Windows.Forms.Control, ByVal level As CooperativeLevel)
        End Sub
    End Class

    ''' <summary>A sound loaded from a PCM .wav file.</summary>
    Public Class SecondaryBuffer
        Implements IDisposable
        Private ReadOnly mByteRate As Integer   ' bytes per second, from the fmt chunk
        Private ReadOnly mLength As Integer     ' bytes of sound, from the data chunk
        Private mBase As Integer                ' position (bytes) when the stopwatch was started
        Private ReadOnly mClock As New Stopwatch

        ''' <summary>Reads the .wav header; throws if the file is missing or not a WAV.</summary>
        Public Sub New(ByVal fileName As String, ByVal parent As Device)
            If parent Is Nothing Then Throw New ArgumentNullException("parent")
            Using r As New BinaryReader(File.OpenRead(fileName))
                If r.BaseStream.Length < 12 OrElse Tag(r) <> "RIFF" Then Throw New InvalidDataException(fileName & " is not a RIFF file.")
                r.ReadInt32()
                If Tag(r) <> "WAVE" Then Throw New InvalidDataException(fileName & " is not a WAVE file.")
                Dim haveFmt As Boolean = False, haveData As Boolean = False
                Do While Not haveData AndAlso r.BaseStream.Position + 8 <= r.BaseStream.Length
                    Dim id As String = Tag(r)
                    Dim size As Long = r.ReadUInt32()
                    Dim start As Long = r.BaseStream.Position
                    If id = "fmt " AndAlso size >= 16 Then
                        r.ReadInt16()                   ' format tag
                        r.ReadInt16()                   ' channels
                        r.ReadInt32()                   ' samples per second
                        mByteRate = r.ReadInt32()
                        haveFmt = True
                    ElseIf id = "data" Then
                        ' A data chunk cut short by the end of the file holds only what is there.
                        mLength = CInt(Math.Min(size, r.BaseStream.Length - start))
                        haveData = True
                    End If
                    r.BaseStream.Position = start + size + (size And 1)
                Loop
                If Not haveFmt OrElse mByteRate <= 0 Then Throw New InvalidDataException(fileName & " has no valid fmt chunk.")
                If Not haveData Then Throw New InvalidDataException(fileName & " has no data chunk.")
            End Using
        End Sub

        Private Shared Function Tag(ByVal r As BinaryReader) As String
            Return System.Text.Encoding.ASCII.GetString(r.ReadBytes(4))
        End Function

        Public Sub Play(ByVal priority As Integer, ByVal flags As BufferPlayFlags)
            If Not mClock.IsRunning Then mClock.Restart()
        End Sub

        ''' <summary>Stops; like DirectSound, the position stays where it stopped.</summary>
        Public Sub [Stop]()
            mBase = PlayPosition
            mClock.Reset()
        End Sub

        Public Sub SetCurrentPosition(ByVal newPosition As Integer)
            mBase = newPosition
            If mClock.IsRunning Then mClock.Restart()
        End Sub

        ''' <summary>Byte offset being played; a sound played once to its end is back at 0.</summary>
        Public ReadOnly Property PlayPosition() As Integer
            Get
                If Not mClock.IsRunning Then Return mBase
                Dim p As Long = mBase + CLng(mClock.Elapsed.TotalSeconds * mByteRate)
                If p < mLength Then Return CInt(p)
                mClock.Reset()
                mBase = 0
                Return 0
            End Get
        End Property

        ''' <summary>Releases the sound; here only its clock is held.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            mClock.Reset()
        End Sub

        Public Shared Operator =(ByVal a As SecondaryBuffer, ByVal b As SecondaryBuffer) As Boolean
            Return a Is b
        End Operator

        Public Shared Operator <>(ByVal a As SecondaryBuffer, ByVal b As SecondaryBuffer) As Boolean
            Return a IsNot b
        End Operator
    End Class

End Namespace
