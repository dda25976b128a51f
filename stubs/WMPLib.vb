' Stand-in for the Windows Media Player ActiveX control: AxWMPLib.AxWindowsMediaPlayer and the
' WMPLib types it hands out (WMPPlayState, Ctlcontrols, settings, currentMedia, Error).
' Only the members frmMain uses. No sound is output: a file is opened with TagLibSharp to read its
' length, and "playing" advances the position with real time (Stopwatch); a WinForms Timer on the
' UI thread notices the end of the file and reports wmppsMediaEnded.
' Setting URL loads the file but does not start it (the program always follows URL with play() or
' stop()); play() of a file that could not be opened puts one error into the Error queue, which
' the program reads after play().

Imports System.ComponentModel
Imports System.Diagnostics

Namespace Global.WMPLib

    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
        wmppsScanForward = 4
        wmppsScanReverse = 5
        wmppsBuffering = 6
        wmppsWaiting = 7
        wmppsMediaEnded = 8
        wmppsTransitioning = 9
        wmppsReady = 10
        wmppsReconnecting = 11
        wmppsLast = 12
    End Enum

    ''' <summary>The loaded media item; duration is its length in seconds (0 if none or unreadable).</summary>
    Public Class IWMPMedia
        Private ReadOnly mDuration As Double

        Friend Sub New(ByVal seconds As Double)
            mDuration = seconds
        End Sub

        Public ReadOnly Property duration() As Double
            Get
                Return mDuration
            End Get
        End Property
    End Class

    ''' <summary>The player's error queue.</summary>
    Public Class IWMPError
        Private ReadOnly mItems As New Global.System.Collections.Generic.List(Of String)

        Friend Sub Add(ByVal description As String)
            mItems.Add(description)
        End Sub

        Public ReadOnly Property errorCount() As Integer
            Get
                Return mItems.Count
            End Get
        End Property

        Public Sub clearErrorQueue()
            mItems.Clear()
        End Sub
    End Class

    Public Class IWMPSettings
        Private mVolume As Integer = 50

        ''' <summary>0 to 100; kept only, since no sound is output.</summary>
        Public Property volume() As Integer
            Get
                Return mVolume
            End Get
            Set(ByVal value As Integer)
                mVolume = Math.Max(0, Math.Min(100, value))
            End Set
        End Property

        ''' <summary>When True an error is also shown in a message box.</summary>
        Public Property enableErrorDialogs As Boolean
    End Class

    ''' <summary>Transport controls; they act on the owning player.</summary>
    Public Class IWMPControls
        Private ReadOnly mPlayer As Global.AxWMPLib.AxWindowsMediaPlayer

        Friend Sub New(ByVal player As Global.AxWMPLib.AxWindowsMediaPlayer)
            mPlayer = player
        End Sub

        Public Sub play()
            mPlayer.DoPlay()
        End Sub

        Public Sub pause()
            mPlayer.DoPause()
        End Sub

        Public Sub [stop]()
            mPlayer.DoStop()
        End Sub

        ''' <summary>Seconds from the start of the media.</summary>
        Public Property currentPosition() As Double
            Get
                Return mPlayer.Position
            End Get
            Set(ByVal value As Double)
                mPlayer.Position = value
            End Set
        End Property

        ''' <summary>The position as "m:ss" in whole seconds.</summary>
        Public ReadOnly Property currentPositionString() As String
            Get
                Dim secs As Long = CLng(Math.Floor(mPlayer.Position))
                Return (secs \ 60).ToString() & ":" & (secs Mod 60).ToString("00")
            End Get
        End Property
    End Class

End Namespace

Namespace Global.AxWMPLib

    Public Class _WMPOCXEvents_PlayStateChangeEvent
        Public newState As Integer

        Public Sub New(ByVal newState As Integer)
            Me.newState = newState
        End Sub
    End Class

    Public Class _WMPOCXEvents_MediaErrorEvent
        Public pMediaObject As Object

        Public Sub New(ByVal pMediaObject As Object)
            Me.pMediaObject = pMediaObject
        End Sub
    End Class

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Public Event PlayStateChange(ByVal sender As Object, ByVal e As _WMPOCXEvents_PlayStateChangeEvent)
        Public Event ErrorEvent As EventHandler
        ''' <summary>ErrorEvent and MediaError are declared for the program's handlers; this stand-in reports failures through the Error queue.</summary>
        Public Event MediaError(ByVal sender As Object, ByVal e As _WMPOCXEvents_MediaErrorEvent)

        Private ReadOnly mControls As Global.WMPLib.IWMPControls
        Private ReadOnly mSettings As New Global.WMPLib.IWMPSettings
        Private ReadOnly mError As New Global.WMPLib.IWMPError
        Private mMedia As New Global.WMPLib.IWMPMedia(0)
        Private mUrl As String = ""
        Private mLoadError As String = Nothing         ' why the current URL could not be opened
        Private mState As Global.WMPLib.WMPPlayState = Global.WMPLib.WMPPlayState.wmppsUndefined
        Private mBase As Double                        ' position (s) when the stopwatch was started
        Private ReadOnly mClock As New Stopwatch
        Private WithEvents mEndTimer As New System.Windows.Forms.Timer With {.Interval = 100}

        Public Sub New()
            mControls = New Global.WMPLib.IWMPControls(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>Designer state of the ActiveX control; ignored.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property OcxState As AxHost.State

        Public ReadOnly Property Ctlcontrols() As Global.WMPLib.IWMPControls
            Get
                Return mControls
            End Get
        End Property

        Public ReadOnly Property settings() As Global.WMPLib.IWMPSettings
            Get
                Return mSettings
            End Get
        End Property

        Public ReadOnly Property [Error]() As Global.WMPLib.IWMPError
            Get
                Return mError
            End Get
        End Property

        Public ReadOnly Property currentMedia() As Global.WMPLib.IWMPMedia
            Get
                Return mMedia
            End Get
        End Property

        Public ReadOnly Property playState() As Global.WMPLib.WMPPlayState
            Get
                Return mState
            End Get
        End Property

        ''' <summary>Loads a file (reading its length) without starting it; "" unloads.</summary>
        Public Property URL() As String
            Get
                Return mUrl
            End Get
            Set(ByVal value As String)
                Halt()
                mBase = 0
                mUrl = If(value, "")
                mMedia = New Global.WMPLib.IWMPMedia(0)
                mLoadError = Nothing
                If mUrl = "" Then
                    SetState(Global.WMPLib.WMPPlayState.wmppsUndefined)
                    Return
                End If
                Try
                    Using f As TagLib.File = TagLib.File.Create(mUrl)
                        Dim secs As Double = f.Properties.Duration.TotalSeconds
                        If secs > 0 Then
                            mMedia = New Global.WMPLib.IWMPMedia(secs)
                        Else
                            mLoadError = "No playable audio in " & mUrl
                        End If
                    End Using
                Catch ex As Exception
                    mLoadError = "Cannot open " & mUrl & ": " & ex.Message
                End Try
                SetState(Global.WMPLib.WMPPlayState.wmppsReady)
            End Set
        End Property

        Friend Property Position() As Double
            Get
                Dim p As Double = mBase
                If mClock.IsRunning Then p += mClock.Elapsed.TotalSeconds
                Return Math.Min(p, mMedia.duration)
            End Get
            Set(ByVal value As Double)
                mBase = Math.Max(0, Math.Min(value, mMedia.duration))
                If mClock.IsRunning Then mClock.Restart()
            End Set
        End Property

        Friend Sub DoPlay()
            If mState = Global.WMPLib.WMPPlayState.wmppsPlaying OrElse mUrl = "" Then Return
            If mLoadError IsNot Nothing Then
                mError.Add(mLoadError)
                If mSettings.enableErrorDialogs Then MessageBox.Show(mLoadError, "Windows Media Player")
                Return
            End If
            mClock.Restart()
            mEndTimer.Start()
            SetState(Global.WMPLib.WMPPlayState.wmppsPlaying)
        End Sub

        Friend Sub DoPause()
            If mState <> Global.WMPLib.WMPPlayState.wmppsPlaying Then Return
            Halt()
            SetState(Global.WMPLib.WMPPlayState.wmppsPaused)
        End Sub

        Friend Sub DoStop()
            If mUrl = "" Then Return
            Halt()
            mBase = 0
            SetState(Global.WMPLib.WMPPlayState.wmppsStopped)
        End Sub

        ' Freezes the position where it is.
        Private Sub Halt()
            If mClock.IsRunning Then
                mBase = Position
                mClock.Reset()
            End If
            mEndTimer.Stop()
        End Sub

        Private Sub mEndTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mEndTimer.Tick
            If mState <> Global.WMPLib.WMPPlayState.wmppsPlaying Then
                mEndTimer.Stop()
            ElseIf Position >= mMedia.duration Then
                Halt()
                mBase = 0
                SetState(Global.WMPLib.WMPPlayState.wmppsMediaEnded)
                ' Like WMP, settle in Stopped afterwards unless the handler has already moved on.
                If mState = Global.WMPLib.WMPPlayState.wmppsMediaEnded Then SetState(Global.WMPLib.WMPPlayState.wmppsStopped)
            End If
        End Sub

        Private Sub SetState(ByVal state As Global.WMPLib.WMPPlayState)
            If state = mState Then Return
            mState = state
            RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent(CInt(state)))
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then mEndTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
