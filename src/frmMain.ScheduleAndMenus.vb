' Builds and schedules playlists for the main form, and handles its menus and hover effects.
' FindFilesForPlaylist collects mp3 paths, drops those already listed, adds a row to the tracks_1
' table of the Access database beside the executable and an item to lvCustomPlaylist for each,
' then totals durations via TotalDuration. Scheduling methods share the Playlists1 field: it is
' created on demand, filled with BuildDataset, and released with FinishUp and Nothing unless
' MakePlaylistMode keeps it open. The AutoDJ timer moves the next ad break forward and starts
' NextPlaylist when its time arrives. Deleting a track removes the file first, then its rows in
' two tables.
Option Strict Off
Imports System.IO
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Find available music files"

    ''' <summary>
    ''' Takes a mix of folder and file paths, keeps mp3 files, and appends each new track to both
    ''' the database table and the custom playlist view; tracks already in the view are confirmed by
    ''' the user, and the confirmation dialog can skip all further prompts or abort every add.
    ''' </summary>
    Private Sub FindFilesForPlaylist(ByVal FilePath As String())
        Dim i As Integer
        Dim x As Integer
        Dim intP As Integer
        Dim fileCounter As Integer
        Dim blnExists As Boolean = False
        Dim blnAbortAllAdds As Boolean = False
        Dim lvi As ListViewItem
        Dim intMins As Integer
        Dim intSecs As Integer
        Dim strTime As String
        Dim intV As Integer
        Dim strLocation As String
        Dim myConnection As System.Data.OleDb.OleDbConnection
        Dim strConnectionString As String
        Dim dsLocal As DataSet
        Dim mySQL As String
        Dim myCommand As System.Data.OleDb.OleDbCommand
        Dim myAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim myCommandBuilder As System.Data.OleDb.OleDbCommandBuilder
        Dim xDataRow As DataRow
        Dim xform As frmConfirmation
        Dim DR As DialogResult
        Dim blnSkipAll As Boolean = False

        ' The database file is looked up next to the executable, so the path depends on where the
        ' program runs, not on the working directory.
        strLocation = Application.StartupPath

        strConnectionString = "Data Source=""" & strLocation & "\radiomachine.mdb"";Jet OLEDB:Engine Type=4;" & _
                    "Provider=""Microsoft.Jet.OLEDB.4.0"";"
        myConnection = New System.Data.OleDb.OleDbConnection
        myConnection.ConnectionString = strConnectionString
        ' Selecting every column gives the filled DataTable the table's full schema, so NewRow
        ' later has all the columns the code sets by name.
        mySQL = "SELECT * From tracks_1"
        myCommand = New System.Data.OleDb.OleDbCommand(mySQL, myConnection)
        dsLocal = New DataSet()
        myAdapter = New System.Data.OleDb.OleDbDataAdapter()
        myAdapter.SelectCommand = myCommand
        ' The command builder derives insert commands from the select; the bracket quoting lets
        ' column names such as Name and Time be used in those commands.
        myCommandBuilder = New System.Data.OleDb.OleDbCommandBuilder(myAdapter)
        myCommandBuilder.QuotePrefix = "["
        myCommandBuilder.QuoteSuffix = "]"

        Cursor.Current = Cursors.WaitCursor

        PlaylistChanged = True
        TrackCount = 0
        ' arrayPaths is read by the rest of this method, so it starts empty here to keep paths
        ' from an earlier call out of this run.
        arrayPaths = New String() {}
        ProgressBar1.Value = 5
        Panel1.Visible = True
        Label4.Text = "Searching for music files..."
        Application.DoEvents()
        'Search the directory list for all mp3 files
        For i = 0 To FilePath.Length - 1
            If IO.Directory.Exists(FilePath(i)) Then
                FindMP3Files(FilePath(i))
            Else
                Dim extension As String
                extension = IO.Path.GetExtension(FilePath(i))
                ' Each case mix of the extension is tested by hand, so ".mp3" and ".MP3" pass
                ' while ".wav" or a file with no extension is skipped.
                If extension = ".mp3" Or extension = ".MP3" Or extension = ".Mp3" Or extension = ".mP3" Then
                    intP = arrayPaths.Length
                    ' ReDim Preserve to index intP grows the array by one and keeps its contents;
                    ' with three paths stored, intP is 3 and the new path lands in the fourth
                    ' slot.
                    ReDim Preserve arrayPaths(intP)
                    arrayPaths(intP) = FilePath(i)
                End If
            End If
        Next

        Label4.Text = " Adding tracks to list..."
        Application.DoEvents()

        Try

            Dim PlaylistNumber As Integer
            ' A playlist row still being added has no number yet, so it takes one above the
            ' current maximum; otherwise the tracks join the existing playlist number.
            If AddingPlaylistRow Then
                PlaylistNumber = Playlists1.MaxPlaylistNumber + 1
            Else
                PlaylistNumber = Playlists1.PlaylistNumber
            End If

            myConnection.Open()
            ' Filling loads the whole table; the rows added below are the only ones in the Added
            ' state, so the later Update sends just those.
            myAdapter.Fill(dsLocal)

            lvCustomPlaylist.BeginUpdate()
            For fileCounter = 0 To arrayPaths.Length - 1
                ' The last item of the view is left out of the duplicate check, matching the
                ' insert at Count - 1 below, which keeps that item at the end.
                For intV = 0 To lvCustomPlaylist.Items.Count - 2
                    If arrayPaths(fileCounter) = lvCustomPlaylist.Items(intV).SubItems(6).Text Then
                        blnExists = True
                        ' With skip-all set no dialog is shown and DR keeps its last value, so the
                        ' Cancel and Abort tests below repeat the earlier choice.
                        If Not blnSkipAll Then
                            xform = New frmConfirmation
                            xform.lblMessage.Text = arrayPaths(fileCounter) & " is already in the playlist"
                            xform.ShowDialog()
                            DR = xform.DialogResult
                            Cursor.Current = Cursors.WaitCursor
                            Me.Refresh()
                        End If
                        ' Cancel turns on skip-all so later duplicates are dropped silently; Abort
                        ' ends the outer loop after this file.
                        If DR = DialogResult.Cancel Then blnSkipAll = True
                        If DR = DialogResult.Abort Then blnAbortAllAdds = True
                    Else
                        blnExists = False
                    End If

                    If blnExists Then
                        ' A duplicate is blanked rather than removed, so indexes stay the same and
                        ' the add loop passes over empty entries.
                        arrayPaths(fileCounter) = ""
                        Exit For
                    End If
                Next
                If blnAbortAllAdds Then Exit For
            Next

            ' After an abort nothing is added, but the view is still closed for update, totals are
            ' recounted and Update runs with no new rows.
            If Not blnAbortAllAdds Then
                For x = 0 To arrayPaths.Length - 1
                    If arrayPaths(x) <> "" Then
                        ' The row and list item are built from the form's fields sTitle, sArtist,
                        ' sAlbum, sGenre, sYear and Time as they stand after ReadTagInfo.
                        ReadTagInfo(arrayPaths(x))

                        xDataRow = dsLocal.Tables(0).NewRow()
                        ' An empty tag leaves its column unset in the new row instead of storing
                        ' an empty string.
                        If sTitle <> "" Then
                            xDataRow("Name") = sTitle
                        End If
                        If sArtist <> "" Then
                            xDataRow("Artist") = sArtist
                        End If
                        If sAlbum <> "" Then
                            xDataRow("Album") = sAlbum
                        End If
                        If sGenre <> "" Then
                            xDataRow("Genre") = sGenre
                        End If
                        If sYear <> "" Then
                            xDataRow("RecordYear") = sYear
                        End If
                        xDataRow("Time") = Time
                        xDataRow.Item("FileName") = arrayPaths(x)
                        xDataRow("playlist") = PlaylistNumber
                        dsLocal.Tables(0).Rows.Add(xDataRow)

                        ' The bar runs from 40 toward 100 across the files; with 10 files, x = 5
                        ' gives 5 / 10 * 60 + 40 = 70.
                        ProgressBar1.Value = CInt(x / arrayPaths.Length * 60 + 40)
                        Me.ProgressBar1.Refresh()
                        Me.Panel1.Show()

                        ' This fallback runs after the database row was built, so the table keeps
                        ' Name unset while only the view shows the file name and "[no tag]".
                        If sTitle = "" Then
                            'get track name
                            Dim strArray() As String = Nothing
                            Dim Searchstring As Char() = ("\").ToCharArray()
                            ' Splitting on backslashes keeps the last part; "C:\Music\Song.MP3"
                            ' gives "Song.MP3", and the case-insensitive check below trims it to
                            ' "Song".
                            strArray = arrayPaths(x).Split(Searchstring)
                            sTitle = strArray(strArray.Length - 1)
                            Dim SearchTitlestring As String = ".mp3"
                            If sTitle.EndsWith(SearchTitlestring, StringComparison.OrdinalIgnoreCase) Then sTitle = sTitle.Remove(sTitle.Length - SearchTitlestring.Length)

                            sArtist = "[no tag]"
                        End If

                        'time
                        intMins = Time \ 60
                        ' For example, Time = 245 gives 4 minutes and 5 seconds.
                        intSecs = Time Mod 60
                        ' Seconds are padded to two digits, giving "4:05"; TotalDuration later
                        ' splits this same text on the colon.
                        strTime = intMins & ":" & intSecs.ToString.PadLeft(2, CChar("0"))

                        'add to listview
                        lvi = New ListViewItem(sTitle)
                        lvi.SubItems.Add(sArtist)
                        lvi.SubItems.Add(sAlbum)
                        lvi.SubItems.Add(sGenre)
                        lvi.SubItems.Add(sYear)
                        lvi.SubItems.Add(strTime)
                        lvi.SubItems.Add(arrayPaths(x))
                        ' Inserting at Count - 1 places each track just above the last item of the
                        ' view, so that item always stays at the bottom.
                        lvCustomPlaylist.Items.Insert(lvCustomPlaylist.Items.Count - 1, lvi)
                        ' DoEvents lets the form repaint the progress bar and view between files.
                        Application.DoEvents()
                    End If
                Next

            End If

            lvCustomPlaylist.EndUpdate()
            Me.lvCustomPlaylist.Refresh()

            'Calculate the total duration of all the tracks
            TotalDuration()

            timerShowPanel.Enabled = True
            Label4.Text = "  Finished"
            ' Update sends the rows added above; the command builder tied to the adapter supplies
            ' their insert command.
            myAdapter.UpdateCommand = myCommandBuilder.GetInsertCommand
            myAdapter.Update(dsLocal.Tables(0))
            Cursor.Current = Cursors.Default


        Catch ex As Exception
            ' Any failure in loading, adding or saving is shown as a message box with the full
            ' exception text.
            MsgBox(ex.ToString())
        Finally
            ' The connection is closed on every path, including after a failure while it was open.
            If myConnection.State = ConnectionState.Open Then
                myConnection.Close()
            End If
            If Not dsLocal Is Nothing Then
                dsLocal = Nothing
            End If
        End Try

    End Sub

#End Region

#Region "Playlist duration"

    ''' <summary>
    ''' Adds the m:ss times of every view item except the last, formats the total as h:mm:ss, shows
    ''' the track count and stores the total seconds in PlaylistDuration.
    ''' </summary>
    Public Sub TotalDuration()

        'Calculate the total duration of all the tracks
        Dim i As Integer
        Dim strTime As String
        Dim intMins As Integer
        Dim intSecs As Integer
        Dim intSeconds As Integer
        Dim strSplitString As String
        Dim strSplitStringArray() As String

        ' Items with an empty time are skipped in the sum but still counted in the track total
        ' below.
        For i = 0 To lvCustomPlaylist.Items.Count - 2
            If lvCustomPlaylist.Items(i).SubItems(5).Text <> "" Then
                strTime = lvCustomPlaylist.Items(i).SubItems(5).Text
                strSplitString = ":"

                Dim strSearch As Char() = (strSplitString).ToCharArray()
                strSplitStringArray = Nothing

                ' A limit of two parts means only the first colon splits minutes from seconds.
                strSplitStringArray = strTime.Split(strSearch, 2)

                intMins = intMins + CInt(strSplitStringArray(0))
                intSecs = intSecs + CInt(strSplitStringArray(1))
            End If
        Next

        ' Minutes and seconds are summed separately then combined; "4:05" and "3:58" give 7
        ' minutes and 63 seconds, which is 483 seconds and shows as "Duration 0:08:03".
        intSeconds = intMins * 60 + intSecs

        Me.lblTotalTime.Text = "Duration " & intSeconds \ 3600 & ":" & ((intSeconds Mod 3600) \ 60).ToString.PadLeft(2, CChar("0")) & ":" & (intSeconds Mod 60).ToString.PadLeft(2, CChar("0"))
        ' After the loop i equals Count - 1, the number of items without the last; three tracks
        ' plus the last item gives "3 Tracks", and an otherwise empty view gives "0 Tracks".
        If i = 1 Then
            Me.lblTrackCount.Text = "1 Track"
        Else
            Me.lblTrackCount.Text = i.ToString() & " Tracks"
        End If
        PlaylistDuration = intSeconds
    End Sub

#End Region

#Region "Playlist scheduling"

    ''' <summary>
    ''' Unlike the other scheduling methods, this one releases Playlists1 even in MakePlaylistMode.
    ''' </summary>
    Private Sub ResetPlaylistStartTimes()

        If Playlists1 Is Nothing Then Playlists1 = New Playlists
        Playlists1.BuildDataset()
        Playlists1.ResetAllPlaylistStartTimes()
        Playlists1.FinishUp()
        Playlists1 = Nothing

    End Sub

    ''' <summary>
    ''' Reads the upcoming playlist into NextPlaylist and warns at once if its scheduled time has
    ''' passed.
    ''' </summary>
    Private Sub GetNextPlaylist()
        If Playlists1 Is Nothing Then Playlists1 = New Playlists

        Playlists1.BuildDataset()
        NextPlaylist = Playlists1.NextPlaylist

        ' Playlists1 stays open while playlists are being made, so later edits can reuse it.
        If Not MakePlaylistMode Then Playlists1 = Nothing

        CheckNextPlaylistStartTime()
    End Sub

    Private Sub CheckNextPlaylistStartTime()
        ' Only auto-play playlists with a positive duration are checked, the same conditions the
        ' AutoDJ timer uses to start one.
        If NextPlaylist.Duration > 0 And NextPlaylist.AutoPlay Then
            If NextPlaylist.StartTime.Subtract(Now).TotalSeconds < 0 Then
                MsgBox("The sheduled time of Playlist: " & NextPlaylist.Name & " is in the past. Please change it to a future time.")
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Makes NextPlaylist current, plays it when AutoDJ is on, moves its start a week ahead and
    ''' then looks up the following playlist.
    ''' </summary>
    Private Sub StartNextPlaylist()
        CurrentPlaylist = NextPlaylist
        CurrentPlaylist.isStarted = True

        If Playlists1 Is Nothing Then
            Playlists1 = New Playlists
            Playlists1.BuildDataset()
        End If

        If AutoMode Then
            Playlists1.FillLVMainList(CurrentPlaylist.Number, CurrentPlaylist.Shuffle)
            Me.lblPlaylistName.Text = "Playlist: " & CurrentPlaylist.Name & " Playing Now"
            Me.lblAutoDJ.Text = "Auto DJ Now Playing Playlist: " & CurrentPlaylist.Name
            If Not Banner Is Nothing Then Me.Banner.Width = Me.lblAutoDJ.Width
            btnAllMusic.Visible = True
            ' Items are removed from the top until only the last one remains, clearing the queued
            ' tracks before the new playlist starts.
            Do While LVImmediatePlaylist.Items.Count <> 1
                LVImmediatePlaylist.Items(0).Remove()
            Loop

            Me.AutoDJInitialise(CurrentPlaylist.Shuffle, False)
            AutoDJ()
        End If
        ' The playlist repeats weekly: a start of Friday 20:00 becomes the following Friday 20:00.
        Playlists1.ResetPlaylistStartTime(CurrentPlaylist.Number, CurrentPlaylist.StartTime.AddDays(7))
        If Not CurrentPlaylist.Shuffle Then
            Playlists1.ResetShuffle(CurrentPlaylist.Number)
        End If

        ' The next lookup runs after the current playlist's start time was moved.
        GetNextPlaylist()

        If Not MakePlaylistMode Then
            If Not Playlists1 Is Nothing Then
                Playlists1.FinishUp()
                Playlists1 = Nothing
            End If
        End If

        If CurrentPlaylist.Duration > 0 Then
            ' Duration is in seconds and the timer interval in milliseconds; a 3600 second
            ' playlist gives 3,600,000.
            Me.timerPlaylistDuration.Interval = CurrentPlaylist.Duration * 1000
            Me.timerPlaylistDuration.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The duration timer fires once: its handler only turns it off.
    ''' </summary>
    Private Sub timerPlaylistDuration_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles timerPlaylistDuration.Elapsed
        Me.timerPlaylistDuration.Enabled = False
    End Sub

#End Region

#Region "Handles"

    ''' <summary>
    ''' A password left in the field must be confirmed in a second dialog; cancelling clears the
    ''' field so no unconfirmed password is kept.
    ''' </summary>
    Private Sub editPassword_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles editPassword.Leave
        'If the password is already entered.
        If editPassword.Text.Length <> 0 Then

            Dim form As frmConfirmPassword = New frmConfirmPassword()
            form.Password = editPassword.Text

            form.ShowDialog()

            If form.DialogResult = DialogResult.Cancel Then editPassword.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' The selected-track count is shown only while making playlists and is cleared when the list
    ''' loses focus.
    ''' </summary>
    Private Sub lvMainList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvMainList.SelectedIndexChanged
        If MakePlaylistMode Then
            Me.lblTracksSelected.Text = IIf(Me.lvMainList.SelectedItems.Count = 1, "1 Track Selected", _
                Me.lvMainList.SelectedItems.Count.ToString & " Tracks Selected")
        End If
    End Sub

    Private Sub lvMainList_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvMainList.Leave
        Me.lblTracksSelected.Text = ""
    End Sub

    Private Sub timerAutoDJEvents_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles timerAutoDJEvents.Elapsed
        ' The break time advances from its last scheduled value, not from Now, so after a long gap
        ' it moves one step per tick; with three breaks per hour 14:00 becomes 14:20, otherwise
        ' 14:30.
        If nextAdBreakTime <= Now Then
            PlayAdBreak = True
            If AutoDJProductions.BreaksPerHour = 3 Then
                nextAdBreakTime = nextAdBreakTime.AddMinutes(20)
            Else
                nextAdBreakTime = nextAdBreakTime.AddMinutes(30)
            End If
        End If

        ' System.Timers.Timer can raise Elapsed again while StartNextPlaylist is still running.
        ' The flag stops a second start of the same playlist.
        ' Only the playlist NextPlaylist looks for (auto play, with a duration) is started.
        If Me.NextPlaylist.AutoPlay AndAlso Me.NextPlaylist.Duration > 0 AndAlso Me.NextPlaylist.StartTime <= Now AndAlso Not PlaylistStarting Then
            PlaylistStarting = True
            StartNextPlaylist()
            PlaylistStarting = False
        End If

    End Sub

    Private Sub editDescription_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles editDescription.Enter
        ' The example text is cleared on entry only while it is unchanged, so typed text stays.
        If editDescription.Text = "e.g. Friday night heavy metal" Then editDescription.Text = ""
    End Sub

    Private Sub btnPlay_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlay.MouseEnter
        Me.btnPlay.ForeColor = Color.LimeGreen
    End Sub

    Private Sub btnPlay_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlay.MouseLeave
        Me.btnPlay.ForeColor = Color.Green
    End Sub

    Private Sub btnBreak_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBreak.MouseEnter
        Me.btnBreak.ForeColor = Color.DodgerBlue
    End Sub

    Private Sub btnBreak_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBreak.MouseLeave
        Me.btnBreak.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' In AutoDJ mode the button uses coral and red, otherwise dodger blue and blue, so the hover
    ''' colours show which mode is on.
    ''' </summary>
    Private Sub btnAutoDJ_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAutoDJ.MouseEnter
        If Not Me.AutoMode Then
            Me.btnAutoDJ.ForeColor = Color.DodgerBlue
        Else
            Me.btnAutoDJ.ForeColor = Color.Coral
        End If
    End Sub

    Private Sub btnAutoDJ_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAutoDJ.MouseLeave
        If Not Me.AutoMode Then
            Me.btnAutoDJ.ForeColor = Color.Blue
        Else
            Me.btnAutoDJ.ForeColor = Color.Red
        End If
    End Sub

    Private Sub Timer1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Disposed

    End Sub

    ''' <summary>
    ''' Media errors from the player are passed to ErrorHandler.
    ''' </summary>
    Private Sub MediaPlayer1_MediaError(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_MediaErrorEvent) Handles MediaPlayer1.MediaError

        ErrorHandler()

    End Sub

    Private Sub RefreshMusicDatabaseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshMusicDatabaseToolStripMenuItem.Click

        Me.RefreshMusicDatabase()

    End Sub

    ''' <summary>
    ''' Productions open only after the password dialog returns OK; afterwards the buttons are
    ''' rebuilt unless making playlists, and in AutoDJ mode a new AutoDJ_Productions replaces the
    ''' old one, which the AutoDJ timer reads for BreaksPerHour.
    ''' </summary>
    Private Sub ProductionsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProductionsToolStripMenuItem.Click

        Dim form As frmProductionPassword = New frmProductionPassword()

        form.ShowDialog()

        If form.DialogResult = DialogResult.OK Then
            Dim formProductions As Productions = New Productions
            formProductions.ShowDialog()

            If Not MakePlaylistMode Then Me.PopulateButtons()
            If AutoMode Then
                If Not AutoDJProductions Is Nothing Then
                    AutoDJProductions = Nothing
                End If
                AutoDJProductions = New AutoDJ_Productions
            End If
        End If
    End Sub

    Private Sub EditPlaylistsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditPlaylistsToolStripMenuItem.Click

        ' Opens the playlist editor at index 0.
        Me.EditCustomPlaylist(0)

    End Sub

    Private Sub DisplayPlaylistToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisplayPlaylistToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Opens the schedule and either shows the chosen playlist in the main list or opens it for
    ''' editing, depending on how the dialog was closed.
    ''' </summary>
    Private Sub PlaylistScheduleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlaylistScheduleToolStripMenuItem.Click
        Dim frm As frmSchedule = New frmSchedule
        Dim intPN As Integer
        Dim intPositionInPlaylists1 As Integer

        frm.ShowDialog(Me)
        intPN = frm.PlaylistNumber

        ' A playlist number of -1 or less means none was chosen, so nothing else happens.
        If intPN <= -1 Then Exit Sub

        If Playlists1 Is Nothing Then
            Playlists1 = New Playlists
            Playlists1.BuildDataset()
        End If
        ' GetIndex turns the playlist number into its position, which SelectPlaylist,
        ' EditCustomPlaylist and lbPlaylists all take.
        intPositionInPlaylists1 = Playlists1.GetIndex(intPN)


        ' Display OK shows the chosen playlist in the main list. Display Cancel opens it for editing.
        If frm.Display = DialogResult.OK Then
            Cursor.Current = Cursors.WaitCursor
            DisplayPlaylist = Playlists1.SelectPlaylist(intPositionInPlaylists1)

            Me.lblPlaylistName.Text = "Custom Playlist: " & DisplayPlaylist.Name
            Me.lblAutoDJ.Text = "Auto DJ Now Playing Playlist: " & DisplayPlaylist.Name
            If Not Banner Is Nothing Then Me.Banner.Width = Me.lblAutoDJ.Width
            Me.btnAllMusic.Visible = True
            ' In AutoDJ mode playback restarts with the displayed playlist's shuffle setting.
            If AutoMode Then Me.AutoDJInitialise(DisplayPlaylist.Shuffle, False)
            If Not MakePlaylistMode Then
                Playlists1.FinishUp()
                Playlists1 = Nothing
            End If
            Cursor.Current = Cursors.Default
        ElseIf frm.Display = DialogResult.Cancel Then
            If Not MakePlaylistMode Then
                EditCustomPlaylist(intPositionInPlaylists1)
            Else
                ' While making playlists the choice is shown by selecting it in the list box
                ' instead of opening the editor.
                lbPlaylists.SelectedIndex = intPositionInPlaylists1
                lbPlaylists.Refresh()
            End If
        End If


    End Sub
    ''' <summary>
    ''' The logs open without blocking the main form, unlike the dialogs shown with ShowDialog.
    ''' </summary>
    Private Sub MusicLogToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MusicLogToolStripMenuItem.Click
        Dim formMusicLog As MusicLog = New MusicLog

        formMusicLog.Show()
    End Sub

    Private Sub CommercialLogToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommercialLogToolStripMenuItem.Click

        Dim formProductionLog As CommercialLog = New CommercialLog

        formProductionLog.Show()
    End Sub


    Private Sub ShowOptionsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowOptionsToolStripMenuItem.Click

        Dim frmOps As frmOptions = New frmOptions()


        frmOps.ShowDialog()

        ' AdminPW is copied back however the options dialog was closed.
        Me.AdminPW = frmOps.AdminPW

    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click

        Try

            Dim helpFile As String
            ' The help file is expected next to the executable; a missing or unreadable file is
            ' reported in a message box.
            helpFile = Application.StartupPath & "\RadioMachineHelp.chm"
            Help.ShowHelp(Me, helpFile, HelpNavigator.TableOfContents)

        Catch Excep As Exception

            MessageBox.Show(Excep.ToString())

        End Try

    End Sub

    Private Sub IndexToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndexToolStripMenuItem.Click

        Try

            Dim helpFile As String
            helpFile = Application.StartupPath & "\RadioMachineHelp.chm"
            Help.ShowHelpIndex(Me, helpFile)

        Catch Excep As Exception

            MsgBox(Excep.ToString())

        End Try

    End Sub

    Private Sub AboutRadioMachineToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutRadioMachineToolStripMenuItem.Click

        Dim formAbout As frmAboutBox = New frmAboutBox()

        formAbout.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Shows the whole library; the AutoDJ restart passes True where other calls pass a playlist's
    ''' Shuffle flag.
    ''' </summary>
    Private Sub AllMusicToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AllMusicToolStripMenuItem.Click


        Me.lvMainList.Items.Clear()
        Me.AddToListView(True, True)
        Me.lblPlaylistName.Text = "All Music"
        Me.lblAutoDJ.Text = "Auto DJ Now Playing"
        If Not Banner Is Nothing Then Me.Banner.Width = Me.lblAutoDJ.Width
        Me.btnAllMusic.Visible = False
        If AutoMode Then Me.AutoDJInitialise(True, False)

    End Sub


#End Region

#Region "Custom playlists"

    Private Sub CustomPlaylistToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CustomPlaylistToolStripMenuItem.Click
        Dim intSelectedPlaylist As Int16

        If intSelectedPlaylist > -1 Then

            If Playlists1 Is Nothing Then
                Playlists1 = New Playlists
                Playlists1.BuildDataset()
            End If

            ' The dialog is handed the same Playlists1 instance, so its index refers to the
            ' dataset built here.
            Dim form As frmDisplayPlaylists = New frmDisplayPlaylists()

            form.playlists3 = Playlists1
            form.ShowDialog(Me)

            intSelectedPlaylist = form.playlistIndex
            ' Cancelling leaves the displayed list unchanged.
            If form.DialogResult = DialogResult.Cancel Then Exit Sub

            Cursor.Current = Cursors.WaitCursor
            DisplayPlaylist = Playlists1.SelectPlaylist(intSelectedPlaylist)
            Me.lblPlaylistName.Text = "Custom Playlist: " & DisplayPlaylist.Name
            Me.lblAutoDJ.Text = "Auto DJ Now Playing Playlist: " & DisplayPlaylist.Name
            If Not Banner Is Nothing Then Me.Banner.Width = Me.lblAutoDJ.Width
            Me.btnAllMusic.Visible = True
            If AutoMode Then Me.AutoDJInitialise(DisplayPlaylist.Shuffle, False)
            If Not MakePlaylistMode Then
                Playlists1.FinishUp()
                Playlists1 = Nothing
            End If
            Cursor.Current = Cursors.Default
        End If
    End Sub

#End Region

#Region "Context Menu"

    ''' <summary>
    ''' The same menu entry queues the selection to play next, or while making playlists adds it
    ''' through AddToPlaylist with -1.
    ''' </summary>
    Private Sub ContextMenuPlayingNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If Not MakePlaylistMode Then
            AddToPlayingNext()
        Else
            AddToPlaylist(-1)
        End If
    End Sub

    Private Sub ContextMenuDeleteFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Try
            ' The file on disk is deleted first; if that fails the message is shown and the view
            ' and database stay untouched.
            IO.File.Delete(lvMainList.SelectedItems(0).SubItems(6).Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Radio Machine", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try

        ' Records and the list item are removed only once the file is confirmed gone; column 6
        ' holds the file path.
        If Not IO.File.Exists(lvMainList.SelectedItems(0).SubItems(6).Text) Then
            DeleteTrackRecordsFromTable(lvMainList.SelectedItems(0).SubItems(6).Text, "Tracks")
            DeleteTrackRecordsFromTable(lvMainList.SelectedItems(0).SubItems(6).Text, "tracks_1")
            lvMainList.SelectedItems(0).Remove()
        End If

    End Sub

#End Region

#Region "Delete file"

    ''' <summary>
    ''' Deletes every row of the named table whose FileName equals the given path; errors are shown
    ''' in a message box and the connection is closed on every path.
    ''' </summary>
    Private Sub DeleteTrackRecordsFromTable(ByVal track As String, ByVal table As String)

        Dim strLocation As String = Application.StartupPath & "\radiomachine.mdb"
        Dim myConnection As System.Data.OleDb.OleDbConnection
        Dim myCommand As System.Data.OleDb.OleDbCommand

        myConnection = New System.Data.OleDb.OleDbConnection

        myConnection.ConnectionString = "Data Source=""" & strLocation & """;Jet OLEDB:Engine Type=4;" & _
                    "Provider=""Microsoft.Jet.OLEDB.4.0"";"

        ' OleDb binds "?" placeholders by position, so the "@FileName" name given below does not
        ' match anything in the SQL text.
        myCommand = New System.Data.OleDb.OleDbCommand("DELETE * from " & table & " WHERE FileName = ?", myConnection)
        myCommand.Parameters.AddWithValue("@FileName", track)

        Try
            myConnection.Open()

            myCommand.ExecuteNonQuery()
            Application.DoEvents()


        Catch ex As Exception
            MsgBox(ex.ToString())
        Finally
            If myConnection.State = ConnectionState.Open Then
                myConnection.Close()
            End If

        End Try

    End Sub

#End Region

End Class
