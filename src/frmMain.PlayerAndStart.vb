' Runs a radio playout form: it loads the track catalogue from the Jet database beside the
' executable into lvMainList and plays a queue held in LVImmediatePlaylist through the
' MediaPlayer1 control. Play, reached from the button or the space bar, either drops a leading
' "[Break]" entry and cues the next track, or calls MediaPlayer_Play. MediaPlayer_Play takes item
' 0 off the queue, copies its columns into labels and the shared fields strAlbum, strType and
' strAdvertiser, and starts playback. Player failures go to ErrorHandler, which counts them in the
' shared Retries field. Timer1 keeps the trackbar and countdown in step with the player except
' while the user drags the thumb, which the UpdateTrackbar flag signals. Startup runs in
' frmMain_Load in a fixed order: timers, catalogue load, options, playlist schedule.
Option Strict On
Option Explicit On 
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Audio outputs
    Dim WithEvents soundPlayer0 As DXPlayer
    ''' <summary>
    ''' Sixteen DXPlayer outputs are declared WithEvents, so Handles clauses in the class can bind
    ''' to their events once the fields are assigned.
    ''' </summary>
    Dim WithEvents soundPlayer1 As DXPlayer
    Dim WithEvents soundPlayer2 As DXPlayer
    Dim WithEvents soundPlayer3 As DXPlayer
    Dim WithEvents soundPlayer4 As DXPlayer
    Dim WithEvents soundPlayer5 As DXPlayer
    Dim WithEvents soundPlayer6 As DXPlayer
    Dim WithEvents soundPlayer7 As DXPlayer
    Dim WithEvents soundPlayer8 As DXPlayer
    Dim WithEvents soundPlayer9 As DXPlayer
    Dim WithEvents soundPlayer10 As DXPlayer
    Dim WithEvents soundPlayer11 As DXPlayer
    Dim WithEvents soundPlayer12 As DXPlayer
    Dim WithEvents soundPlayer13 As DXPlayer
    Dim WithEvents soundPlayer14 As DXPlayer
    Dim WithEvents soundPlayer15 As DXPlayer

    ''' <summary>
    ''' Both timers must be assigned before frmMain_Load runs, because Load sets their properties
    ''' directly. SynchronizingObject = Me makes their Elapsed events run on the form's UI thread.
    ''' </summary>
    Dim WithEvents timerAutoDJEvents As System.Timers.Timer
    Dim WithEvents timerPlaylistDuration As System.Timers.Timer


    Private Sub btnPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlay.Click
        Play()
    End Sub

    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Handled is set only when playback is requested, so in playlist-making mode the space key
        ' still reaches the focused control.
        If e.KeyCode.Equals(Keys.Space) Then
            If MakePlaylistMode = False Then
                e.Handled = True
                Play()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts whenever the player is not playing, so both paused and stopped states pass. A paused
    ''' track is resumed by MediaPlayer_Play without touching the queue.
    ''' </summary>
    Private Sub Play()

        'The Play button starts the Radiomachine's players. They can also be started with 
        'the space bar. These events call this procedure.

        If MediaPlayer1.playState <> WMPLib.WMPPlayState.wmppsPlaying Then

            ' The test is Count > 1 rather than > 0 because, after a [Break] is removed, Items(0)
            ' is read again and must exist. The same test means a queue holding one track never
            ' starts from here.
            If LVImmediatePlaylist.Items.Count > 1 Then
                ' A break is marked by the text "[Break]" in the path column (subitem 6), the same
                ' column that normally holds the file to play.
                If LVImmediatePlaylist.Items(0).SubItems(6).Text = "[Break]" Then
                    LVImmediatePlaylist.Items(0).Remove()
                    lblTitle.Text = LVImmediatePlaylist.Items(0).Text
                    lblArtist.Text = LVImmediatePlaylist.Items(0).SubItems(1).Text
                    Label1.Text = "0:00"
                    ' Loading the URL and then stopping cues the next track without starting it.
                    ' The track stays at the head of the queue, so the next Play sees a stopped,
                    ' not paused, player and MediaPlayer_Play loads and removes it.
                    MediaPlayer1.URL = LVImmediatePlaylist.Items(0).SubItems(6).Text
                    MediaPlayer1.Ctlcontrols.stop()
                    ' For example, a duration of 245.7 s rounds through CLng to 246, and 246 \ 60
                    ' = 4 and 246 Mod 60 = 6 give "4:06".
                    Label2.Text = CStr(CLng(MediaPlayer1.currentMedia.duration) \ 60) + ":" + CStr(CLng(MediaPlayer1.currentMedia.duration) Mod 60).PadLeft(2, "0"c)
                Else
                    MediaPlayer_Play()
                End If

            End If
        End If


    End Sub

    ''' <summary>
    ''' Queue columns read here: 0 title, 1 artist, 2 album, 3 type, 4 advertiser, 5 time text, 6
    ''' path. Errors come from two sources, exceptions and the player's error queue, and both lead
    ''' to ErrorHandler.
    ''' </summary>
    Private Sub MediaPlayer_Play()
        ' Performs actions identical to a click on a playback button.
        Try

            'Try to play it!
            If MediaPlayer1.playState <> WMPLib.WMPPlayState.wmppsPaused Then
                'This track is not paused
                MediaPlayer1.URL = LVImmediatePlaylist.Items(0).SubItems(6).Text
                lblTitle.Text = LVImmediatePlaylist.Items(0).Text
                lblArtist.Text = LVImmediatePlaylist.Items(0).SubItems(1).Text
                strAlbum = LVImmediatePlaylist.Items(0).SubItems(2).Text
                Label2.Text = LVImmediatePlaylist.Items(0).SubItems(5).Text

                ' Only the three spot types keep their own name; any other type text, including an
                ' empty one, is recorded as "song".
                If LVImmediatePlaylist.Items(0).SubItems(3).Text = "Commercial" _
                    Or LVImmediatePlaylist.Items(0).SubItems(3).Text = "Trailer" _
                    Or LVImmediatePlaylist.Items(0).SubItems(3).Text = "Station_ID" Then
                    strType = LVImmediatePlaylist.Items(0).SubItems(3).Text
                Else
                    strType = "song"
                End If
                strAdvertiser = LVImmediatePlaylist.Items(0).SubItems(4).Text

                ' The row is removed only after all its columns have been copied, so from here on
                ' the playing track is no longer in the queue.
                LVImmediatePlaylist.Items(0).Remove() ' And remove from the listview
            End If

            MediaPlayer1.Ctlcontrols.play() 'playback begins

            ' The listed time from column 5 stays on screen until the player reports a real
            ' duration. A duration of 0 means it is not known yet.
            If MediaPlayer1.currentMedia.duration <> 0 Then Label2.Text = CStr(CLng(MediaPlayer1.currentMedia.duration) \ 60) + ":" + CStr(CLng(MediaPlayer1.currentMedia.duration) Mod 60).PadLeft(2, "0"c)

            Label3.Text = "Playing"
            btnPause.Text = "||"
            ' A new Banner is built from the current form and label widths on each start. Both
            ' widths are narrowed to Short.
            Banner = New Banner(CType(Me.Width, Short), CType(lblAutoDJ.Width, Short))

            ' Starts the ticks that move the banner and update the trackbar and countdown.
            Timer1.Enabled = True
            ' The counter resets once play() returns without an exception and without an error in
            ' the queue; an error found there counts toward it below.
            If MediaPlayer1.[Error].errorCount = 0 Then Retries = 0
        Catch ex As Exception

            ErrorHandler()
        End Try

        'Check for errors
        If MediaPlayer1.[Error].errorCount > 0 Then
            ' With False, ErrorHandler does not remove another row from the queue.
            ErrorHandler(False) ' the failing item is already off the queue
        End If
        ' The queue is cleared on every path, so an error is counted once and is not seen again by
        ' the next call.
        MediaPlayer1.[Error].clearErrorQueue()

    End Sub

    ''' <summary>
    ''' In auto mode, failures count up in Retries, and MediaPlayer_Play resets it on success. On
    ''' the 20th consecutive failure, the whole catalogue is used or the user is asked what to do.
    ''' In manual mode, the user is only told and the queue is left as it is.
    ''' </summary>
    Private Sub ErrorHandler(Optional ByVal FailedItemQueued As Boolean = True)
        If AutoMode Then
            If FailedItemQueued Then LVImmediatePlaylist.Items(0).Remove() ' Remove Problem and try again

            'Test for repeated failures
            Retries += 1
            ' Retries is set back to 0 before switching, so the "All Music" catalogue gets a fresh
            ' run of 20 attempts.
            If Retries = 20 Then
                Retries = 0
                ' The label text "All Music" is the marker that the whole catalogue is already in
                ' use. In that case a second switch is pointless and the user is prompted instead.
                If lblPlaylistName.Text <> "All Music" Then
                    'Change to Auto DJ mode using All Music
                    ' Add all items to mainlist
                    lvMainList.Items.Clear()
                    ' True, True reloads every track with the startup progress scale and sorted by
                    ' title.
                    AddToListView(True, True)
                    lblPlaylistName.Text = "All Music"
                    lblAutoDJ.Text = "Auto DJ Now Playing"
                    If Not Banner Is Nothing Then
                        Banner.Width = CType(lblAutoDJ.Width, Short)
                    End If
                    btnAllMusic.Visible = False 'don't need it, since it's playing now.

                    ' This call re-enters MediaPlayer_Play, which can come back here on failure.
                    ' Each level of this loop uses one more retry.
                    MediaPlayer_Play()
                Else
                    Dim i As MsgBoxResult = MsgBox("Auto DJ timed out after 20 retries" _
                    + Chr(13) + "Would you like to rebuild the Music Database?", _
                    MsgBoxStyle.OkCancel)
                    If i = MsgBoxResult.Ok Then
                        RefreshMusicDatabase()
                    Else
                        AutoDJStop()
                    End If
                End If

            Else

                'Continue with Auto DJ Available tracks
                System.Windows.Forms.Application.DoEvents()
                ' DoEvents lets pending UI messages run before AutoDJ picks the next available
                ' track.
                AutoDJ()
            End If
        Else
            ' The failing row is not removed here, so it stays at the head of the queue for the
            ' user to deal with.
            MsgBox("The current track has a *%#$@^* problem! Try another track.", MsgBoxStyle.Exclamation)

        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Enabled is checked again so that a tick already queued after the timer was switched off
        ' does nothing.
        If Timer1.Enabled = True Then
            If Banner IsNot Nothing Then lblAutoDJ.Left = Banner.GetPosition

            Try
                ' UpdateTrackbar is False between TrackBar1 MouseDown and MouseUp, so the player
                ' does not fight the user's drag.
                If UpdateTrackbar Then
                    'Updates the trackbar and position indicator by synchronizing
                    'with the position indicator on the displayed mediaplayer.
                    'i.e. Without taking input from the scroll control, just from the 
                    'media file during playback.

                    'updates trackbar position and, if required, time indicator
                    Dim intCurrentPos, intduration, CountDown As Integer
                    Dim int_seconds As Short
                    Dim str_minutes, Str_seconds As String

                    intCurrentPos = CInt(MediaPlayer1.Ctlcontrols.currentPosition)


                    intduration = CInt(MediaPlayer1.currentMedia.duration)
                    ' Duration reads 0 until the media is open, and this guard also keeps the
                    ' division below from dividing by zero.
                    If intduration > 0 Then
                        ' Clamping keeps the scaled value at or below 1000, the top of the
                        ' trackbar's per-mille scale.
                        If intCurrentPos > intduration Then intCurrentPos = intduration

                        ' For example, 90 s into a 240 s track gives 90 * 1000 / 240 = 375. The
                        ' countdown is 150 s, shown as "2:30".
                        TrackBar1.Value = CInt(intCurrentPos * 1000 / intduration)

                        'use of CountDown variable removes scroll thumb flicker
                        CountDown = intduration - intCurrentPos
                        str_minutes = CStr(CountDown \ 60)
                        int_seconds = CShort(CountDown Mod 60)
                        If int_seconds < 10 Then
                            Str_seconds = "0" + int_seconds.ToString
                        Else
                            Str_seconds = int_seconds.ToString
                        End If
                        lblCountdown.Text = str_minutes + ":" + Str_seconds
                    End If
                    ' The elapsed time uses the player's own formatted string, while lblCountdown
                    ' shows the time remaining.
                    Label1.Text = MediaPlayer1.Ctlcontrols.currentPositionString


                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message, _
                "Timer1")
            End Try
            ' DoEvents on each tick keeps the form responsive while the playback labels change.
            System.Windows.Forms.Application.DoEvents()

        End If

    End Sub

    Private Sub TrackBar1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrackBar1.MouseDown
        UpdateTrackbar = False

    End Sub

    ''' <summary>
    ''' Turns the per-mille thumb value back into whole seconds. For example, a value of 375 on a
    ''' 240.4 s track gives 240400 * 0.375 / 1000 = 90.15, which CInt makes a seek to 90 s.
    ''' </summary>
    Private Sub TrackBar1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrackBar1.MouseUp

        Try
            If MediaPlayer1.currentMedia.duration <> 0 Then
                'Handles coarse and fine positioning of audio file by scroll bar
                Dim dblScrollPosition As Double
                Dim intMediaLength As Integer
                Dim int_Seconds As Integer

                dblScrollPosition = TrackBar1.Value / 1000
                intMediaLength = CInt(MediaPlayer1.currentMedia.duration * 1000)

                int_Seconds = CInt(intMediaLength * dblScrollPosition / 1000)
                MediaPlayer1.Ctlcontrols.currentPosition = CDbl(int_Seconds)
            Else
                ' With no known duration there is nothing to seek, so the thumb is snapped back to
                ' the start.
                TrackBar1.Value = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, _
            "COM Exception")

        End Try
        ' This line is outside the Try, so trackbar updates resume even if the seek threw.
        UpdateTrackbar = True

    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '* Load the Main form and the calling parent form, not because
        'of any direct reference to  the form, 
        'but in order to ensure that zindex = 1 and the picture box
        'is properly seen.

        Dim Splash1 As New Splash
        ' The splash stays up for all of Load and is closed at the end.
        Splash1.Show()

        '* This initiates the Random number Generator to remove Play_Next
        'startup anomalies.
        VBMath.Randomize()

        MediaPlayer1.settings.volume = 100
        ' With error dialogs off, playback failures reach the player's error queue, which
        ' MediaPlayer_Play reads, instead of a popup.
        MediaPlayer1.settings.enableErrorDialogs = False

        'Change control location in Main Form intead of Designer Section
        Me.GroupBox1.Location = New System.Drawing.Point(537, 208)
        Me.GroupBox1.Size = New System.Drawing.Size(245, 324)

        MyControlArray = New buttonArray(Me)  'Excluding this line prevents proper
        'screen updates.

        'Set Me to Define and clear frmMain
        GlobalForms.frmMain1 = Me

        'Initialise an event to enabled 
        timerAutoDJEvents.SynchronizingObject = Me
        timerAutoDJEvents.AutoReset = True
        ' The Auto DJ timer repeats every 10 000 ms. The playlist-duration timer below has
        ' AutoReset False, so it fires once per start.
        timerAutoDJEvents.Interval = 10000

        timerPlaylistDuration.SynchronizingObject = Me
        timerPlaylistDuration.AutoReset = False

        lvMainList.Items.Clear()
        ProgressBar1.Value = 5
        Panel1.Visible = True

        'Initialise variables
        TrackCount = 0
        System.Windows.Forms.Application.DoEvents()

        ' The catalogue is loaded before GetOptions, which may switch Auto DJ on, and before the
        ' playlist schedule is read.
        AddToListView(True, True)
        ' Checking this button raises its CheckedChanged handler, which fills the group box with
        ' station IDs. It does so only if the button was not already checked.
        RadioButton2.Checked = True
        AddDropTarget()
        InitialiseToolTips()
        GetOptions()
        ResetPlaylistStartTimes()
        GetNextPlaylist()

        Try
            ' The help file is expected beside the executable. Any failure setting it up is shown
            ' and then ignored, so loading continues.
            HelpProvider1.HelpNamespace = Application.StartupPath + "\RadioMachineHelp.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TableOfContents)
            HelpProvider1.SetShowHelp(Me, True)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Splash1.Close()
    End Sub

    ''' <summary>
    ''' Reads the first three rows of the options table by position: row 0 switches Auto DJ on, row
    ''' 1 switches tool tips, and row 2 is the admin password. The query has no ORDER BY, so this
    ''' mapping relies on the order in which the rows come back. The option column is not read.
    ''' </summary>
    Private Sub GetOptions()
        Dim connString, strMsCommand As String
        Dim cnRadioMachine As System.Data.OleDb.OleDbConnection
        Dim cmdOptions As System.Data.OleDb.OleDbCommand
        Dim drOptions As System.Data.OleDb.OleDbDataReader
        Dim i As Integer
        Dim OptionValues(2) As String

        connString = Application.StartupPath & "\radiomachine.mdb"
        cnRadioMachine = New System.Data.OleDb.OleDbConnection
        cnRadioMachine.ConnectionString = "Data Source=""" + connString + _
            """;Jet OLEDB:Engine Type=4;" + _
        "Provider=""Microsoft.Jet.OLEDB.4.0"";"

        strMsCommand = "SELECT option,value FROM options"

        cmdOptions = New System.Data.OleDb.OleDbCommand(strMsCommand, cnRadioMachine)

        Try
            cnRadioMachine.Open()
            drOptions = cmdOptions.ExecuteReader
            Do While drOptions.Read
                If IsDBNull(drOptions("value")) Then
                    OptionValues(i) = ""
                Else
                    OptionValues(i) = CStr(drOptions("value"))
                End If
                i += 1
                ' OptionValues holds indexes 0 to 2, so reading stops after three rows. Any
                ' further rows are ignored.
                If i = 3 Then Exit Do
            Loop

            If Not drOptions Is Nothing Then drOptions = Nothing

        Catch ex As Exception
            'Something went wrong, whilst trying to open the connection
            MsgBox(ex.ToString)
        Finally
            If cnRadioMachine.State = ConnectionState.Open Then cnRadioMachine.Close()
        End Try

        ' If the read failed or fewer rows came back, the missing entries stay Nothing. Nothing
        ' never equals "on", so Auto DJ stays off and tool tips are turned off.
        If OptionValues(0) = "on" Then
            AutoDJStart()
        End If

        If OptionValues(1) = "on" Then
            ToolTips(True)
        Else
            ToolTips(False)
        End If
        AdminPW = OptionValues(2)

    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim result As MsgBoxResult
        result = MsgBox("Are you sure you want to shut down Radio Machine?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question)
        If result = MsgBoxResult.Cancel Then
            ' Cancelling the dialog keeps the form and playback running.
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' ProgramStart chooses how the row total is found and which progress range is used. Shuffle,
    ''' when True, sorts the list by title and marks the header.
    ''' </summary>
    Private Sub AddToListView(ByVal ProgramStart As Boolean, ByVal Shuffle As Boolean)
        '* Loads the tracks from the music database into the main list
        'and updates the progress bar while doing so.
        Dim connString, strMsCommand As String
        Dim cnRadioMachine As System.Data.OleDb.OleDbConnection
        Dim cmdSongDetails As System.Data.OleDb.OleDbCommand
        Dim drSongDetails As System.Data.OleDb.OleDbDataReader
        Dim short_counter As Integer = 1

        Dim Track, Artist, Album, Genre, strYear, strTime, Path As String
        Dim intTime As Integer
        Dim Tracks As Integer
        Dim Alphalist As System.Windows.Forms.ListViewItem
        Dim arrPath() As String
        Dim PathChar() As Char = "\".ToCharArray()
        Dim stringMP3 As String = ".mp3"

        'Set the ListView control to an appropriate view.
        lvMainList.Sorting = SortOrder.None
        ' Removing the sorter makes rows appear in read order while they are added. BeginUpdate
        ' suppresses redraws until EndUpdate.
        lvMainList.ListViewItemSorter = Nothing
        lvMainList.BeginUpdate()

        '*****Refresh ListBox and get Info

        connString = Application.StartupPath & "\radiomachine.mdb"

        cnRadioMachine = New System.Data.OleDb.OleDbConnection
        cnRadioMachine.ConnectionString = "Data Source=""" + connString + _
            """;Jet OLEDB:Engine Type=4;" + _
        "Provider=""Microsoft.Jet.OLEDB.4.0"";"
        strMsCommand = "SELECT [Name],[Artist],[Album],[Genre],[RecordYear],[Time],[FileName] FROM [Tracks]"

        cmdSongDetails = New System.Data.OleDb.OleDbCommand(strMsCommand, cnRadioMachine)

        Try
            cnRadioMachine.Open()
        Catch ex As Exception
            MsgBox(ex.ToString)
            ' EndUpdate is called here to balance BeginUpdate before the early exit.
            lvMainList.EndUpdate()
            Exit Sub
        End Try

        ' At startup a separate full pass counts the rows to give the progress bar its
        ' denominator. Otherwise the length of the shared arrayPaths array is used.
        If ProgramStart Then

            drSongDetails = cmdSongDetails.ExecuteReader

            ' Gets the total number of Tracks
            Do While drSongDetails.Read
                Tracks += 1
            Loop
            drSongDetails.Close()
        Else

            'Gets the passed tracks array
            Tracks = arrayPaths.Length
        End If

        Label5.Text = Tracks.ToString + " Tracks Found."

        ' Each field below treats a database null as "" or 0, so a partly filled row still
        ' produces a list entry.
        drSongDetails = cmdSongDetails.ExecuteReader

        Do While drSongDetails.Read
            Try
                If Not IsDBNull(drSongDetails(0)) Then
                    Track = CStr(drSongDetails(0))
                Else : Track = ""
                End If
                If Not IsDBNull(drSongDetails(1)) Then
                    Artist = CStr(drSongDetails(1))
                Else : Artist = ""
                End If
                If Not IsDBNull(drSongDetails(2)) Then
                    Album = CStr(drSongDetails(2))
                Else : Album = ""
                End If
                If Not IsDBNull(drSongDetails(3)) Then
                    Genre = CStr(drSongDetails(3))
                Else : Genre = ""
                End If
                If Not IsDBNull(drSongDetails(4)) Then
                    strYear = CStr(drSongDetails(4))
                Else : strYear = ""
                End If
                If Not IsDBNull(drSongDetails(5)) Then
                    intTime = CInt(drSongDetails(5))
                Else : intTime = 0
                End If
                If Not IsDBNull(drSongDetails(6)) Then
                    Path = CStr(drSongDetails(6))
                Else : Path = ""
                End If

                ' An untagged track takes its name from the file name. For example,
                ' C:\Music\Song.mp3 becomes "Song" with artist "[no tag]". The ".mp3" match is
                ' case-sensitive, so ".MP3" stays in the name.
                If Track = "" Then
                    arrPath = Path.Split(PathChar)
                    Track = arrPath(arrPath.Length - 1)
                    If Track.EndsWith(stringMP3) Then Track = Track.Substring(0, Track.Length - stringMP3.Length)
                    Artist = "[no tag]"
                End If
                ' For example, 185 s gives "3:05".
                strTime = CStr(intTime \ 60) + ":" + CStr(intTime Mod 60).PadLeft(2, "0"c)

                'PlaceControls on spreadsheet in array
                Alphalist = New System.Windows.Forms.ListViewItem(Track)
                Alphalist.SubItems.Add(Artist)
                Alphalist.SubItems.Add(Album)
                Alphalist.SubItems.Add(Genre)
                Alphalist.SubItems.Add(strYear)
                Alphalist.SubItems.Add(strTime)

                ' The path goes in subitem 6, the same index that Play and MediaPlayer_Play read
                ' the file from for queue items.
                Alphalist.SubItems.Add(Path)
                'Add Item to Index
                lvMainList.Items.Add(Alphalist)
                If ProgramStart Then
                    ' At startup progress runs from 0 to 100: row 50 of 200 gives 25. On a reload
                    ' it runs from 90 to 100: 50 / 200 * 10 + 90 = 92.5, which CInt rounds to 92.
                    ProgressBar1.Value = CInt(short_counter / Tracks * 100)
                Else
                    ProgressBar1.Value = CInt(short_counter / Tracks * 10 + 90)
                End If
                ProgressBar1.Refresh()
                Panel1.Show()
                System.Windows.Forms.Application.DoEvents()

            Catch ex As Exception
                ' A row that throws is reported and skipped. The Finally block still advances the
                ' counter, so progress stays in step with the rows read.
                MsgBox(ex.ToString)

            Finally
                short_counter += 1
            End Try

        Loop

        If cnRadioMachine.State = ConnectionState.Open Then cnRadioMachine.Close()
        If Not drSongDetails Is Nothing Then drSongDetails = Nothing

        lvMainList.EndUpdate()

        If Shuffle = True Then

            ' Sorting applies only when Shuffle is True and orders rows by column 0, the title.
            lvMainList.ListViewItemSorter = New ListViewItemComparer(0)
            lvMainList.Sort()
            lvMainList.Columns(0).Text = "(Sorted by) TITLE"
        Else
            lvMainList.Columns(0).Text = "Title"
        End If
        lvMainList.Columns(1).Text = "Artist"
        lvMainList.Columns(2).Text = "Album"
        lvMainList.Columns(3).Text = "Genre"
        lvMainList.Columns(4).Text = "Year"
        lvMainList.Columns(5).Text = "Time"

        lvMainList.Refresh()
        ' TrackCount takes the count found before loading, which is not necessarily the number of
        ' rows actually added.
        TrackCount = Tracks
        Label4.Text = "  Finished"
        Label4.Update()
        timerShowPanel.Enabled = True

    End Sub

    ''' <summary>
    ''' Each of the four radio buttons picks a category for the group box buttons. CheckedChanged
    ''' fires for both the button being checked and the one being cleared, so the checks keep only
    ''' the newly checked button acting.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then
            PopulateButtons()
            GroupBox1.Text = "Commercials"
        End If
    End Sub


    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            GroupBox1.Text = "Station ID's"
            PopulateButtons()
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then
            PopulateButtons()
            GroupBox1.Text = "Trailers"
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked Then
            PopulateButtons()
            GroupBox1.Text = "Sound FX - (Play Instantly)"
        End If
    End Sub

End Class
