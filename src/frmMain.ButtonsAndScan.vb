' Loads up to sixteen productions of the category picked by four radio buttons from the Jet
' database into the parallel arrays ProdName, ProdType, ProdAdvertiser and ProdFileName, then
' builds one button per production in MyControlArray, so a button's index is also its array index.
' Clicking a button either queues that production in LVImmediatePlaylist or, in the sound effects
' category, toggles the matching one of sixteen sound players. The transport buttons and
' MediaPlayer1's state events always work on the head row of that playlist, skip "[Break]" rows,
' log finished tracks and hand off to AutoDJ or timerStartPlay. FindMP3Files collects .mp3 paths
' into arrayPaths by walking folders, and AddToDataBase turns each path's tags into a new Tracks
' row; GetSearchPaths reads the stored search folders. PopulateButtons must run before
' LoadFXMediaPlayers, ProdButtonClick or PlaySoundFX, because those read the arrays it fills.
Imports WMPLib
Imports System.Data.OleDb
Imports System.IO
Imports System.Runtime.InteropServices


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the production button grid from the database for whichever category radio button is
    ''' checked, and in sound effects mode also loads the effect players.
    ''' </summary>
    Sub PopulateButtons()

        Dim i As Int16
        Dim j As Int16
        ' k is the button index being placed, m is the number of productions read, and x signals
        ' that the last button has been placed so both layout loops can stop.
        Dim k As Int16
        Dim m As Int16
        Dim x As Boolean = False


        Dim strSQL As String
        Dim strPathName As String
        Dim dbProd As OleDbConnection
        Dim cmdProd As OleDbCommand
        Dim dtrProd As OleDbDataReader

        ' The database file is expected in the application's startup folder and is opened through
        ' the Jet 4.0 OLE DB provider.
        strPathName = Application.StartupPath & "\" & "radiomachine.mdb"
        dbProd = New OleDbConnection
        dbProd.ConnectionString = "Data Source=" & Chr(34) & strPathName & Chr(34) & ";Jet OLEDB:Engine Type=4;Provider=" & Chr(34) & "Microsoft.Jet.OLEDB.4.0" & Chr(34) & ";"

        If RadioButton1.Checked = True Then
            strSQL = "SELECT Name,Type,Advertiser,FileName From Productions Where Productions.Type = '" & "Commercial" & "'"
        ElseIf RadioButton2.Checked = True Then
            strSQL = "SELECT Name,Type,Advertiser,FileName From Productions Where Productions.Type = '" & "Station_ID" & "'"
        ElseIf RadioButton3.Checked = True Then
            strSQL = "SELECT Name,Type,Advertiser,FileName From Productions Where Productions.Type = '" & "Trailer" & "'"
        ElseIf RadioButton4.Checked = True Then
            strSQL = "SELECT Name,Type,Advertiser,FileName From Productions Where Productions.Type = '" & "Sound_FX" & "'"
        Else
            ' With no category checked the command text is empty, the read below fails inside the
            ' Try and its error is shown, m stays 0 and the grid ends up empty.
            strSQL = ""
        End If

        cmdProd = New OleDbCommand(strSQL, dbProd)

        ' Clearing sets unused slots to Nothing, which LoadFXMediaPlayers tests so that it skips
        ' players with no production behind them; the arrays need at least sixteen elements.
        Array.Clear(ProdName, 0, 16)
        Array.Clear(ProdType, 0, 16)
        Array.Clear(ProdFileName, 0, 16)

        Try
            dbProd.Open()

            dtrProd = cmdProd.ExecuteReader

            ' The cap of sixteen rows matches the sixteen array slots, the sixteen grid cells and
            ' the sixteen sound players; extra matching rows are ignored.
            While dtrProd.Read And m < 16
                ProdName(m) = dtrProd.Item("Name")
                ProdType(m) = dtrProd.Item("Type")
                ' Advertiser may be null in the table, so it becomes an empty string; the other
                ' three columns are assigned as read.
                If IsDBNull(dtrProd.Item("Advertiser")) Then
                    ProdAdvertiser(m) = ""
                Else
                    ProdAdvertiser(m) = dtrProd.Item("Advertiser")
                End If
                ProdFileName(m) = dtrProd.Item("FileName")
                m = m + 1
            End While
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            If dbProd.State = ConnectionState.Open Then dbProd.Close()
        End Try


        ' Old buttons are removed even when nothing was read, so an empty category leaves no stale
        ' buttons behind.
        MyControlArray.RemoveButtons()


        Select Case m

            Case 0 ' Don't do nuffink

            Case Else

                ' Buttons fill an eight row by two column grid left to right and then downward;
                ' for k = 5 the loops are at j = 2 and i = 1, giving Top = 2 * 38 + 230 = 306 and
                ' Left = 1 * 120 + 544 = 664.
                For j = 0 To 7

                    For i = 0 To 1
                        MyControlArray.AddNewButton()

                        MyControlArray.Item(k).Top = j * 38 + 230
                        MyControlArray.Item(k).Left = i * 120 + 544

                        MyControlArray.Item(k).TabIndex = 5
                        MyControlArray.Item(k).FlatStyle = FlatStyle.Standard
                        MyControlArray.Item(k).Text = ProdName(k)

                        ' k is not advanced past m - 1, so exactly m buttons are made; with m = 3,
                        ' buttons 0, 1 and 2 are created and then x breaks out of the outer loop.
                        If k = m - 1 Then
                            x = True
                            Exit For
                        Else
                            k = k + 1
                        End If
                    Next i
                    If x = True Then Exit For
                Next j

                ' The effect players are loaded only for the sound effects category, the one
                ' category whose clicks play files directly.
                If RadioButton4.Checked = True Then
                    Call LoadFXMediaPlayers()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Gives each sound player the file of the button with the same index, so player n always plays
    ''' the production shown on button n.
    ''' </summary>
    Private Sub LoadFXMediaPlayers()

        Try
            ' Slots left as Nothing by PopulateButtons are skipped, so with five productions only
            ' players 0 through 4 get a new file.
            If Not ProdFileName(0) Is Nothing Then soundPlayer0.SoundFileLocation(ProdFileName(0))
            If Not ProdFileName(1) Is Nothing Then soundPlayer1.SoundFileLocation(ProdFileName(1))
            If Not ProdFileName(2) Is Nothing Then soundPlayer2.SoundFileLocation(ProdFileName(2))
            If Not ProdFileName(3) Is Nothing Then soundPlayer3.SoundFileLocation(ProdFileName(3))
            If Not ProdFileName(4) Is Nothing Then soundPlayer4.SoundFileLocation(ProdFileName(4))
            If Not ProdFileName(5) Is Nothing Then soundPlayer5.SoundFileLocation(ProdFileName(5))
            If Not ProdFileName(6) Is Nothing Then soundPlayer6.SoundFileLocation(ProdFileName(6))
            If Not ProdFileName(7) Is Nothing Then soundPlayer7.SoundFileLocation(ProdFileName(7))
            If Not ProdFileName(8) Is Nothing Then soundPlayer8.SoundFileLocation(ProdFileName(8))
            If Not ProdFileName(9) Is Nothing Then soundPlayer9.SoundFileLocation(ProdFileName(9))
            If Not ProdFileName(10) Is Nothing Then soundPlayer10.SoundFileLocation(ProdFileName(10))
            If Not ProdFileName(11) Is Nothing Then soundPlayer11.SoundFileLocation(ProdFileName(11))
            If Not ProdFileName(12) Is Nothing Then soundPlayer12.SoundFileLocation(ProdFileName(12))
            If Not ProdFileName(13) Is Nothing Then soundPlayer13.SoundFileLocation(ProdFileName(13))
            If Not ProdFileName(14) Is Nothing Then soundPlayer14.SoundFileLocation(ProdFileName(14))
            If Not ProdFileName(15) Is Nothing Then soundPlayer15.SoundFileLocation(ProdFileName(15))

        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Index is the clicked button's position, which is also the index into the production arrays
    ''' filled by PopulateButtons.
    ''' </summary>
    Public Sub ProdButtonClick(ByVal Index As Int16)

        Dim lvwPI As ListViewItem

        If RadioButton4.Checked = False Then

            ' The row has seven columns to match the playlist layout: name, two blanks, type,
            ' advertiser, a blank, and the file path in sub item 6, which is where the player code
            ' reads the URL.
            lvwPI = New ListViewItem(ProdName(Index))
            lvwPI.SubItems.Add("")
            lvwPI.SubItems.Add("")
            lvwPI.SubItems.Add(ProdType(Index))
            lvwPI.SubItems.Add(ProdAdvertiser(Index))
            lvwPI.SubItems.Add("")
            lvwPI.SubItems.Add(ProdFileName(Index))
            ' Inserting at Count - 1 places the new row just before the playlist's current last
            ' row, so that last row always stays at the end.
            LVImmediatePlaylist.Items.Insert(LVImmediatePlaylist.Items.Count - 1, lvwPI)
            LVImmediatePlaylist.Items(LVImmediatePlaylist.Items.Count - 1).EnsureVisible()
            LVImmediatePlaylist.Refresh()

            ' if there is one track in the playlist and it is not playing
            ' load it into the player
            If LVImmediatePlaylist.Items.Count = 2 And (MediaPlayer1.playState <> WMPPlayState.wmppsPlaying And MediaPlayer1.playState <> WMPPlayState.wmppsPaused) Then
                MediaPlayer1.URL = LVImmediatePlaylist.Items(0).SubItems(6).Text
                ' Setting the URL and then stopping leaves the track cued at its start without
                ' playing, and the ticker timer and Banner are cleared to match.
                MediaPlayer1.Ctlcontrols.stop()
                Timer1.Enabled = False
                Banner = Nothing
                lblTitle.Text = LVImmediatePlaylist.Items(0).Text
                lblArtist.Text = LVImmediatePlaylist.Items(0).SubItems(1).Text
                Label1.Text = "0:00"
                ' Duration is in seconds. For 185.4 seconds, minutes are 185 \ 60 = 3 and seconds
                ' are 185 Mod 60 = 5, padded to "05", giving "3:05".
                Label2.Text = CStr(MediaPlayer1.currentMedia.duration \ 60) & ":" & CStr(CLng(MediaPlayer1.currentMedia.duration) Mod 60).PadLeft(2, "0"c)
                TrackBar1.Value = 0
            End If
        Else
            ' In the sound effects category a click toggles the matching effect player instead of
            ' queueing anything.
            Call PlaySoundFX(Index)
        End If

    End Sub

    ''' <summary>
    ''' Toggles the effect player that matches the button index: a playing player is stopped and its
    ''' button gets back its name in black, and an idle player starts and its button turns red and
    ''' reads "Stop" so the next click stops it.
    ''' </summary>
    Private Sub PlaySoundFX(ByVal Index As Int16)

        Try
            ' An index outside 0 to 15 matches no case and does nothing.
            Select Case Index
                Case 0
                    If soundPlayer0.IsPlaying Then
                        soundPlayer0.StopPlay()
                        MyControlArray.Item(0).Text = ProdName(0)
                        MyControlArray.Item(0).ForeColor = Color.Black
                    Else
                        soundPlayer0.Play()
                        MyControlArray.Item(0).ForeColor = Color.Red
                        MyControlArray.Item(0).Text = "Stop"
                    End If
                Case 1
                    If soundPlayer1.IsPlaying Then
                        soundPlayer1.StopPlay()
                        MyControlArray.Item(1).Text = ProdName(1)
                        MyControlArray.Item(1).ForeColor = Color.Black
                    Else
                        soundPlayer1.Play()
                        MyControlArray.Item(1).Text = "Stop"
                        MyControlArray.Item(1).ForeColor = Color.Red
                    End If
                Case 2
                    If soundPlayer2.IsPlaying Then
                        soundPlayer2.StopPlay()
                        MyControlArray.Item(2).Text = ProdName(2)
                        MyControlArray.Item(2).ForeColor = Color.Black
                    Else
                        soundPlayer2.Play()
                        MyControlArray.Item(2).Text = "Stop"
                        MyControlArray.Item(2).ForeColor = Color.Red
                    End If
                Case 3
                    If soundPlayer3.IsPlaying Then
                        soundPlayer3.StopPlay()
                        MyControlArray.Item(3).Text = ProdName(3)
                        MyControlArray.Item(3).ForeColor = Color.Black
                    Else
                        soundPlayer3.Play()
                        MyControlArray.Item(3).Text = "Stop"
                        MyControlArray.Item(3).ForeColor = Color.Red
                    End If
                Case 4
                    If soundPlayer4.IsPlaying Then
                        soundPlayer4.StopPlay()
                        MyControlArray.Item(4).Text = ProdName(4)
                        MyControlArray.Item(4).ForeColor = Color.Black
                    Else
                        soundPlayer4.Play()
                        MyControlArray.Item(4).Text = "Stop"
                        MyControlArray.Item(4).ForeColor = Color.Red
                    End If
                Case 5
                    If soundPlayer5.IsPlaying Then
                        soundPlayer5.StopPlay()
                        MyControlArray.Item(5).Text = ProdName(5)
                        MyControlArray.Item(5).ForeColor = Color.Black
                    Else
                        soundPlayer5.Play()
                        MyControlArray.Item(5).Text = "Stop"
                        MyControlArray.Item(5).ForeColor = Color.Red
                    End If
                Case 6
                    If soundPlayer6.IsPlaying Then
                        soundPlayer6.StopPlay()
                        MyControlArray.Item(6).Text = ProdName(6)
                        MyControlArray.Item(6).ForeColor = Color.Black
                    Else
                        soundPlayer6.Play()
                        MyControlArray.Item(6).Text = "Stop"
                        MyControlArray.Item(6).ForeColor = Color.Red
                    End If
                Case 7
                    If soundPlayer7.IsPlaying Then
                        soundPlayer7.StopPlay()
                        MyControlArray.Item(7).Text = ProdName(7)
                        MyControlArray.Item(7).ForeColor = Color.Black
                    Else
                        soundPlayer7.Play()
                        MyControlArray.Item(7).Text = "Stop"
                        MyControlArray.Item(7).ForeColor = Color.Red
                    End If
                Case 8
                    If soundPlayer8.IsPlaying Then
                        soundPlayer8.StopPlay()
                        MyControlArray.Item(8).Text = ProdName(8)
                        MyControlArray.Item(8).ForeColor = Color.Black
                    Else
                        soundPlayer8.Play()
                        MyControlArray.Item(8).Text = "Stop"
                        MyControlArray.Item(8).ForeColor = Color.Red
                    End If
                Case 9
                    If soundPlayer9.IsPlaying Then
                        soundPlayer9.StopPlay()
                        MyControlArray.Item(9).Text = ProdName(9)
                        MyControlArray.Item(9).ForeColor = Color.Black
                    Else
                        soundPlayer9.Play()
                        MyControlArray.Item(9).Text = "Stop"
                        MyControlArray.Item(9).ForeColor = Color.Red
                    End If
                Case 10
                    If soundPlayer10.IsPlaying Then
                        soundPlayer10.StopPlay()
                        MyControlArray.Item(10).Text = ProdName(10)
                        MyControlArray.Item(10).ForeColor = Color.Black
                    Else
                        soundPlayer10.Play()
                        MyControlArray.Item(10).Text = "Stop"
                        MyControlArray.Item(10).ForeColor = Color.Red
                    End If
                Case 11
                    If soundPlayer11.IsPlaying Then
                        soundPlayer11.StopPlay()
                        MyControlArray.Item(11).Text = ProdName(11)
                        MyControlArray.Item(11).ForeColor = Color.Black
                    Else
                        soundPlayer11.Play()
                        MyControlArray.Item(11).Text = "Stop"
                        MyControlArray.Item(11).ForeColor = Color.Red
                    End If
                Case 12
                    If soundPlayer12.IsPlaying Then
                        soundPlayer12.StopPlay()
                        MyControlArray.Item(12).Text = ProdName(12)
                        MyControlArray.Item(12).ForeColor = Color.Black
                    Else
                        soundPlayer12.Play()
                        MyControlArray.Item(12).Text = "Stop"
                        MyControlArray.Item(12).ForeColor = Color.Red
                    End If
                Case 13
                    If soundPlayer13.IsPlaying Then
                        soundPlayer13.StopPlay()
                        MyControlArray.Item(13).Text = ProdName(13)
                        MyControlArray.Item(13).ForeColor = Color.Black
                    Else
                        soundPlayer13.Play()
                        MyControlArray.Item(13).Text = "Stop"
                        MyControlArray.Item(13).ForeColor = Color.Red
                    End If
                Case 14
                    If soundPlayer14.IsPlaying Then
                        soundPlayer14.StopPlay()
                        MyControlArray.Item(14).Text = ProdName(14)
                        MyControlArray.Item(14).ForeColor = Color.Black
                    Else
                        soundPlayer14.Play()
                        MyControlArray.Item(14).Text = "Stop"
                        MyControlArray.Item(14).ForeColor = Color.Red
                    End If
                Case 15
                    If soundPlayer15.IsPlaying Then
                        soundPlayer15.StopPlay()
                        MyControlArray.Item(15).Text = ProdName(15)
                        MyControlArray.Item(15).ForeColor = Color.Black
                    Else
                        soundPlayer15.Play()
                        MyControlArray.Item(15).Text = "Stop"
                        MyControlArray.Item(15).ForeColor = Color.Red
                    End If
            End Select

        Catch ex As Exception

            MsgBox("There is a problem with this sound file." & Chr(13) & "Check that the file path is correct in the Production Database" & Chr(13) & "or that the media is present.", MsgBoxStyle.Exclamation)

        End Try

    End Sub

    ''' <summary>
    ''' When an effect finishes on its own, its button caption and colour are restored; handlers for
    ''' players 1 to 15 below follow the same pattern, each tied to the button of its own index.
    ''' </summary>
    Private Sub soundplayer0_SoundFinished(ByVal sender As Object, ByVal e As System.EventArgs) Handles soundPlayer0.SoundFinished
        ' The reset runs only while the sound effects category is selected, when the buttons
        ' belong to the effect players.
        If RadioButton4.Checked = True Then
            MyControlArray.Item(0).Text = ProdName(0)
            MyControlArray.Item(0).ForeColor = Color.Black
        End If
    End Sub

    Private Sub soundPlayer1_SoundFinished(ByVal sender As Object, ByVal e As System.EventArgs) Handles soundPlayer1.SoundFinished
        If RadioButton4.Checked = True Then
            MyControlArray.Item(1).Text = ProdName(1)
            MyControlArray.Item(1).ForeColor = Color.Black
        End If
    End Sub

    Private Sub soundPlayer2_SoundFinished(ByVal sender As Object, ByVal e As System.EventArgs) Handles soundPlayer2.SoundFinished
        If RadioButton4.Checked = True Then
            MyControlArray.Item(2).Text = ProdName(2)
            MyControlArray.Item(2).ForeColor = Color.Black
        End If
    End Sub

    Private Sub soundPlayer3_SoundFinished(ByVal sender As Object, ByVal e As System.EventArgs) Handles soundPlayer3.SoundFinished
        If RadioButton4.Checked = True Then
            MyControlArray.Item(3).Text = ProdName(3)
            MyControlArray.Item(3).ForeColor = Color.Black
        End If
    End Sub

    Private Sub soundPlayer4_SoundFinished(ByVal sender As Object, ByVal e As System.EventArgs) Handles soundPlayer4.SoundFinished
        If RadioButton4.Checked = True Then
            MyControlArray.Item(4).Text = ProdName(4)
            MyControlArray.Item(4).ForeColor = Color.Black
        End If
    End Sub

    Private Sub soundPlayer5_SoundFinished(ByVal sender As Object, ByVal e As System.EventArgs) Handles soundPlayer5.SoundFinished
        If RadioButton4.Checked = True Then
            MyControlArray.Item(5).Text = ProdName(5)
            MyControlArray.Item(5).ForeColor = Color.Black
        End If
    End Sub

    Private Sub soundPlayer6_SoundFinished(ByVal sender As Object, ByVal e As System.EventArgs) Handles soundPlayer6.SoundFinished
        If RadioButton4.Checked = True Then
            MyControlArray.Item(6).Text = ProdName(6)
            MyControlArray.Item(6).ForeColor = Color.Black
        End If
    End Sub

    Private Sub soundPlayer7_SoundFinished(ByVal sender As Object, ByVal e As System.EventArgs) Handles soundPlayer7.SoundFinished
        If RadioButton4.Checked = True Then
            MyControlArray.Item(7).Text = ProdName(7)
            MyControlArray.Item(7).ForeColor = Color.Black
        End If
    End Sub

    Private Sub soundPlayer8_SoundFinished(ByVal sender As Object, ByVal e As System.EventArgs) Handles soundPlayer8.SoundFinished
        If RadioButton4.Checked = True Then
            MyControlArray.Item(8).Text = ProdName(8)
            MyControlArray.Item(8).ForeColor = Color.Black
        End If
    End Sub

    Private Sub soundPlayer9_SoundFinished(ByVal sender As Object, ByVal e As System.EventArgs) Handles soundPlayer9.SoundFinished
        If RadioButton4.Checked = True Then
            MyControlArray.Item(9).Text = ProdName(9)
            MyControlArray.Item(9).ForeColor = Color.Black
        End If
    End Sub

    Private Sub soundPlayer10_SoundFinished(ByVal sender As Object, ByVal e As System.EventArgs) Handles soundPlayer10.SoundFinished
        If RadioButton4.Checked = True Then
            MyControlArray.Item(10).Text = ProdName(10)
            MyControlArray.Item(10).ForeColor = Color.Black
        End If
    End Sub

    Private Sub soundPlayer11_SoundFinished(ByVal sender As Object, ByVal e As System.EventArgs) Handles soundPlayer11.SoundFinished
        If RadioButton4.Checked = True Then
            MyControlArray.Item(11).Text = ProdName(11)
            MyControlArray.Item(11).ForeColor = Color.Black
        End If
    End Sub

    Private Sub soundPlayer12_SoundFinished(ByVal sender As Object, ByVal e As System.EventArgs) Handles soundPlayer12.SoundFinished
        If RadioButton4.Checked = True Then
            MyControlArray.Item(12).Text = ProdName(12)
            MyControlArray.Item(12).ForeColor = Color.Black
        End If
    End Sub

    Private Sub soundPlayer13_SoundFinished(ByVal sender As Object, ByVal e As System.EventArgs) Handles soundPlayer13.SoundFinished
        If RadioButton4.Checked = True Then
            MyControlArray.Item(13).Text = ProdName(13)
            MyControlArray.Item(13).ForeColor = Color.Black
        End If
    End Sub

    Private Sub soundPlayer14_SoundFinished(ByVal sender As Object, ByVal e As System.EventArgs) Handles soundPlayer14.SoundFinished
        If RadioButton4.Checked = True Then
            MyControlArray.Item(14).Text = ProdName(14)
            MyControlArray.Item(14).ForeColor = Color.Black
        End If
    End Sub

    Private Sub soundPlayer15_SoundFinished(ByVal sender As Object, ByVal e As System.EventArgs) Handles soundPlayer15.SoundFinished
        If RadioButton4.Checked = True Then
            MyControlArray.Item(15).Text = ProdName(15)
            MyControlArray.Item(15).ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' The button's caption shows the action the next click will take: "||" while playing and
    ''' "&gt;" while paused; in any other state, such as stopped, a click does nothing.
    ''' </summary>
    Private Sub btnPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPause.Click

        If MediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused Then
            MediaPlayer1.Ctlcontrols.play()
            ' A fresh Banner is built from the form width and the auto DJ label width whenever
            ' playback resumes, and it is dropped again on pause together with Timer1.
            Banner = New Banner(Me.Width, lblAutoDJ.Width)
            Timer1.Enabled = True
            btnPause.Text = "||"
            Label3.Text = "Playing"

        ElseIf MediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            MediaPlayer1.Ctlcontrols.pause()
            Timer1.Enabled = False
            Banner = Nothing
            btnPause.Text = ">"
            Label3.Text = "Paused"
        End If

    End Sub

    ''' <summary>
    ''' Stops the current track and resets the display to its start, leaving the same track loaded;
    ''' the countdown is set back to the full length already shown in Label2.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        MediaPlayer1.Ctlcontrols.stop()
        Timer1.Enabled = False
        Banner = Nothing
        btnPause.Text = "||"
        Label1.Text = "0:00"
        Label3.Text = "Stopped"
        lblCountdown.Text = Label2.Text
        TrackBar1.Value = 0
    End Sub

    ''' <summary>
    ''' The display is cleared first so it is left in a stopped state whichever branch follows.
    ''' </summary>
    Private Sub btnForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForward.Click

        Timer1.Enabled = False
        Banner = Nothing
        Label1.Text = "0:00"
        Label3.Text = "Stopped"
        lblCountdown.Text = "0:00"
        TrackBar1.Value = 0

        ' More than one row means there is at least one real entry in front of the trailing row.
        If LVImmediatePlaylist.Items.Count > 1 Then

            ' A "[Break]" row at the head holds no file, so it is dropped and the row after it is
            ' loaded instead.
            If LVImmediatePlaylist.Items(0).SubItems(6).Text = "[Break]" Then
                LVImmediatePlaylist.Items(0).Remove()
            End If

            ' The head row is loaded and cued but not started, and its title, artist and length
            ' are shown.
            MediaPlayer1.URL = LVImmediatePlaylist.Items(0).SubItems(6).Text
            MediaPlayer1.Ctlcontrols.stop()
            Timer1.Enabled = False
            Banner = Nothing
            lblTitle.Text = LVImmediatePlaylist.Items(0).Text
            lblArtist.Text = LVImmediatePlaylist.Items(0).SubItems(1).Text
            Label2.Text = CStr(MediaPlayer1.currentMedia.duration \ 60) & ":" & CStr(CLng(MediaPlayer1.currentMedia.duration) Mod 60).PadLeft(2, "0"c)

        Else
            ' With nothing queued the player is emptied and every label cleared.
            MediaPlayer1.URL = ""
            lblTitle.Text = ""
            lblArtist.Text = ""
            Label2.Text = "0:00"
            lblCountdown.Text = "0:00"
        End If

    End Sub

    ''' <summary>
    ''' Player errors are passed to ErrorHandler, which is called here with no arguments.
    ''' </summary>
    Private Sub MediaPlayer1_ErrorEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MediaPlayer1.ErrorEvent

        ErrorHandler()

    End Sub

    Private Sub MediaPlayer1_PlayStateChange(ByVal sender As System.Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles MediaPlayer1.PlayStateChange

        ' Only the end of a track triggers the queue handling below; other state changes fall
        ' through to the duration refresh at the bottom.
        If MediaPlayer1.playState = WMPLib.WMPPlayState.wmppsMediaEnded Then

            Timer1.Enabled = False
            Banner = Nothing
            Label1.Text = "0:00"
            Label2.Text = "0:00"
            lblCountdown.Text = "0:00"
            Label3.Text = "Stopped"

            ' LogTrack is called while the finished track is still loaded, before the title and
            ' artist labels are cleared.
            LogTrack()

            lblTitle.Text = ""
            lblArtist.Text = ""

            ' In auto mode AutoDJ decides what plays next and the manual queue is not consulted.
            If AutoMode = True Then

                AutoDJ()

            ElseIf LVImmediatePlaylist.Items.Count > 1 Then

                ' Reaching a "[Break]" row halts automatic play: the marker is removed and the
                ' next row is cued but left stopped until the operator starts it.
                If LVImmediatePlaylist.Items(0).SubItems(6).Text = "[Break]" Then

                    LVImmediatePlaylist.Items(0).Remove()

                    lblTitle.Text = LVImmediatePlaylist.Items(0).Text
                    lblArtist.Text = LVImmediatePlaylist.Items(0).SubItems(1).Text
                    Label1.Text = "0:00"
                    MediaPlayer1.URL = LVImmediatePlaylist.Items(0).SubItems(6).Text
                    MediaPlayer1.Ctlcontrols.stop()
                    Label2.Text = CStr(MediaPlayer1.currentMedia.duration \ 60) & ":" & CStr(CLng(MediaPlayer1.currentMedia.duration) Mod 60).PadLeft(2, "0"c)
                    TrackBar1.Value = 0

                    Me.TrackBar1.Refresh()
                    ' Leaving here skips the duration refresh below, since the newly cued track is
                    ' not playing.
                    Exit Sub

                Else
                    ' Play starts from timerStartPlay's tick rather than from inside this event
                    ' handler, so MediaPlayer_Play runs after this handler has returned.
                    Call timerStartPlay.Start()
                End If
            End If
        End If

        ' Each time playback begins, the length label is refreshed from the loaded media.
        If MediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            Label2.Text = CStr(MediaPlayer1.currentMedia.duration \ 60) & ":" & CStr(CLng(MediaPlayer1.currentMedia.duration) Mod 60).PadLeft(2, "0"c)
        End If

    End Sub

    ''' <summary>
    ''' The timer is stopped before playing so that it fires only once for each request.
    ''' </summary>
    Private Sub timerStartPlay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerStartPlay.Tick
        timerStartPlay.Stop()
        MediaPlayer_Play()
    End Sub

    ''' <summary>
    ''' Returns a 101 slot string array (indexes 0 to 100) filled from the start with the value
    ''' column of every option row named searchpath; slots past the last row stay Nothing.
    ''' </summary>
    Private Function GetSearchPaths() As Array

        Dim MyTotalPaths(100) As String
        Dim i As Integer
        Dim strPathName As String
        Dim dbSP As OleDbConnection
        Dim cmdSP As OleDbCommand
        Dim dtrSP As OleDbDataReader

        strPathName = Application.StartupPath & "\" & "radiomachine.mdb"
        dbSP = New OleDbConnection
        dbSP.ConnectionString = "Data Source=" & Chr(34) & strPathName & Chr(34) & ";Jet OLEDB:Engine Type=4;Provider=" & Chr(34) & "Microsoft.Jet.OLEDB.4.0" & Chr(34) & ";"

        ' The brackets around option in the WHERE clause quote that column name for Jet.
        cmdSP = New OleDbCommand("SELECT option,value FROM options WHERE ([option] = 'searchpath')", dbSP)

        Try
            dbSP.Open()

            dtrSP = cmdSP.ExecuteReader
            While dtrSP.Read
                ' A 102nd row would exceed the array bounds; the error is shown and the paths read
                ' so far are still returned.
                MyTotalPaths(i) = dtrSP.Item("value")
                i = i + 1
            End While


            ' Only the reader variable is cleared here; the connection is closed in Finally
            ' whether or not the read succeeded.
            If Not dtrSP Is Nothing Then
                dtrSP = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            If dbSP.State = ConnectionState.Open Then dbSP.Close()
        End Try

        Return MyTotalPaths

    End Function

    ''' <summary>
    ''' Walks Dir depth first and appends every .mp3 file path to arrayPaths, with TrackCount kept
    ''' equal to the number of paths collected.
    ''' </summary>
    Private Sub FindMP3Files(ByVal Dir As String)
        Dim foundDir As String

        Dim file As String
        Dim arraysize As Integer

        Dim files() As String
        Dim dirs() As String

        Try
            ' An error listing this folder goes to the empty Catch, so the folder and its
            ' subfolders are skipped without notice; errors inside a subfolder are caught in that
            ' nested call and do not stop the walk of its siblings.
            files = Directory.GetFiles(Dir, "*.mp3")
            dirs = Directory.GetDirectories(Dir)

            For Each file In files 'list all file names
                ' arrayPaths must already be an array, possibly empty, because its Length is read;
                ' with a length of 3 the array grows to an upper bound of 3, the path goes into
                ' index 3 and TrackCount becomes 4.
                arraysize = arrayPaths.Length
                ReDim Preserve arrayPaths(arraysize)
                arrayPaths(arraysize) = file
                ' DoEvents keeps the form responsive during long scans.
                Application.DoEvents()
                TrackCount = arraysize + 1
            Next

            For Each foundDir In dirs 'list all folders recursive
                FindMP3Files(foundDir)
                ' The found count is refreshed after each subfolder has been walked, with the
                ' panel shown so the progress is visible.
                Label5.Text = CStr(TrackCount) & " " & "Files Found"
                Label5.Update()
                Me.Panel1.Show()
            Next
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Loads the whole Tracks table, adds one new row per path in arrayPaths using the tag fields
    ''' that ReadTagInfo sets, and writes all the new rows back in a single Update at the end.
    ''' </summary>
    Private Sub AddToDataBase()

        Dim ctr As Integer
        Dim r As DataRow
        Dim strPathName As String
        Dim dbAdd As OleDbConnection
        Dim cmdAdd As OleDbCommand
        Dim ds As DataSet
        Dim d As OleDbDataAdapter
        Dim cBuilder As OleDbCommandBuilder

        strPathName = Application.StartupPath & "\" & "radiomachine.mdb"
        dbAdd = New OleDbConnection
        dbAdd.ConnectionString = "Data Source=" & Chr(34) & strPathName & Chr(34) & ";Jet OLEDB:Engine Type=4;Provider=" & Chr(34) & "Microsoft.Jet.OLEDB.4.0" & Chr(34) & ";"

        cmdAdd = New OleDbCommand("SELECT * From Tracks", dbAdd)
        ds = New DataSet
        d = New OleDbDataAdapter
        d.SelectCommand = cmdAdd
        cBuilder = New OleDbCommandBuilder(d)

        ' Square brackets make the builder quote column names such as Name and Time in the SQL it
        ' generates, which Jet needs for these names.
        cBuilder.QuotePrefix = "["
        cBuilder.QuoteSuffix = "]"

        Label4.Text = " Adding tracks to database..."
        Label4.Update()

        Try
            dbAdd.Open()

            d.Fill(ds)

            For ctr = 0 To arrayPaths.Length - 1

                ' ReadTagInfo fills sTitle, sArtist, sAlbum, sGenre and sYear for this file, and
                ' the row below is built from them, so the two calls must stay in this order.
                ReadTagInfo(arrayPaths(ctr))

                r = ds.Tables(0).NewRow

                ' An empty tag leaves its column unset, so the column keeps whatever default the
                ' new row has.
                If Not sTitle = "" Then r.Item("Name") = sTitle
                If Not sArtist = "" Then r.Item("Artist") = sArtist
                If Not sAlbum = "" Then r.Item("Album") = sAlbum
                If Not sGenre = "" Then r.Item("Genre") = sGenre
                If Not sYear = "" Then r.Item("RecordYear") = sYear
                r.Item("Time") = Time
                r.Item("FileName") = arrayPaths(ctr)
                ds.Tables(0).Rows.Add(r)

                ' The bar moves from 40 toward 90 over this stage; with 200 paths and ctr = 100 it
                ' reads 100 / 200 * 50 + 40 = 65, and an empty path list skips the loop so no
                ' division happens.
                ProgressBar1.Value = CInt((ctr / arrayPaths.Length * 50) + 40)
                ProgressBar1.Refresh()
                Panel1.Show()
                Application.DoEvents()

            Next ctr

            d.UpdateCommand = cBuilder.GetInsertCommand
            ' The new rows are in the Added state, so Update sends them to the table as inserts.
            d.Update(ds.Tables(0))

        Catch ex As Exception
            ' An error in any step is shown and the method returns; Finally still closes the
            ' connection and drops the DataSet.
            MsgBox(ex.ToString) : Exit Sub
        Finally
            If dbAdd.State = ConnectionState.Open Then dbAdd.Close()
            If Not ds Is Nothing Then ds = Nothing
        End Try

    End Sub

End Class
