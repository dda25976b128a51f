' Keeps the station's music library, its play queue and its AutoDJ in step, all on the main form.
' A library refresh scans the search folders and empties and refills the Tracks table in
' radiomachine.mdb before lvMainList is filled again. Double-click, Enter, the letter buttons and
' Search act on lvMainList, which copies tracks into either the Playing Next queue
' (LVImmediatePlaylist) or the playlist being built (lvCustomPlaylist), depending on
' MakePlaylistMode. The AutoDJ picks row indexes into lvMainList and keeps the queue at five rows,
' so lvMainList must hold tracks before it runs. Both lists treat their last row as a fixed
' placeholder, so new rows go in at Count - 1 and that row is never removed.
#Region " Namepsaces "

Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Windows.Forms.MessageBox
Imports System.IO

Imports ShazamMP3
Imports System.Threading

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Tag Info "

    ''' <summary>
    ''' Fills the shared sTitle, sArtist, sAlbum, sGenre, sYear and Time fields from one MP3 file.
    ''' Returns True only when cMP3File reads the file. Returns False when the read fails or an
    ''' exception is raised, and an exception is also shown in a message box. Time is set only on a
    ''' successful read, so after a failure it keeps the previous file's value.
    ''' </summary>
    Private Function ReadTagInfo(ByVal Filename As String) As Boolean

        Dim objMP3File As cMP3File

        ' The text fields are cleared first, so a file without an ID3 tag leaves them empty
        ' instead of keeping the previous file's tags.
        sTitle = ""
        sArtist = ""
        sAlbum = ""
        sGenre = ""
        sYear = ""

        Try
            objMP3File = New cMP3File
            If objMP3File.ReadFile(Filename) Then
                If objMP3File.HasID3Tag Then
                    sTitle = objMP3File.ID3Tags.Title
                    sArtist = objMP3File.ID3Tags.Artist
                    sAlbum = objMP3File.ID3Tags.Album
                    sGenre = objMP3File.ID3Tags.Genre
                    sYear = objMP3File.ID3Tags.Year
                End If

                ' A file with no MPEG header gets a duration of 0 rather than the previous file's
                ' value.
                If objMP3File.HasMPEG Then
                    Time = objMP3File.MPEGHeader.Duration
                Else
                    Time = 0
                End If

                Return True
            Else
                Return False
            End If

        Catch exp As Exception
            MsgBox(exp.ToString)
        End Try

        Return False

    End Function

#End Region

    ''' <summary>
    ''' Empties the Tracks table in radiomachine.mdb in the program folder, using the Jet 4.0 OLE DB
    ''' provider. RefreshMusicDatabase calls this just before AddToDataBase, so the table is rebuilt
    ''' from the current scan and not added to. Errors are shown in a message box, and the
    ''' connection is closed in all cases.
    ''' </summary>
    Private Sub DeleteTrackRecords()

        Dim StrFilename As String
        StrFilename = Application.StartupPath & "\radiomachine.mdb"

        Dim Connection As OleDbConnection
        Connection = New OleDb.OleDbConnection
        ' The path is wrapped in double quotes so that a program folder whose path contains spaces
        ' still parses.
        Connection.ConnectionString = "Data Source=" & Chr(34) & StrFilename & Chr(34) & ";" & _
                            "Jet OLEDB:Engine Type=4;" & _
                            "Provider=" & Chr(34) & "Microsoft.Jet.OLEDB.4.0" & Chr(34) & ";"

        Dim Command As OleDb.OleDbCommand
        Command = New OleDbCommand("DELETE * from Tracks", Connection)

        Try

            Connection.Open()
            Command.ExecuteNonQuery()
            Application.DoEvents()

        Catch exp As Exception
            MsgBox(exp.ToString)
        Finally
            If Connection.State = ConnectionState.Open Then : Connection.Close() : End If
        End Try

    End Sub

    ''' <summary>
    ''' Fires once: it hides the progress panel and then disables its own timer. When the last scan
    ''' counted no tracks and no playlist is being built, it opens the options dialog modally, but
    ''' only the first time, because frmOptions1 is then no longer Nothing. The admin password
    ''' chosen in that dialog is copied back to the form.
    ''' </summary>
    Private Sub timerShowPanel_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerShowPanel.Tick

        Panel1.Visible = False
        Label4.Text = ""
        Label5.Text = ""

        timerShowPanel.Enabled = False

        ' if there are no tracks stored, the database has probably been deleted.
        ' Therefore show the options form
        If TrackCount = 0 And Not MakePlaylistMode Then
            If frmOptions1 Is Nothing Then
                frmOptions1 = New frmOptions
                frmOptions1.ShowDialog(Me)
                AdminPW = frmOptions1.AdminPW
            End If
        End If

        ' Resets the count so that the next refresh starts counting from zero.
        TrackCount = 0

    End Sub

    ''' <summary>
    ''' Routes a double-click on the library either to the Playing Next queue or to the playlist
    ''' being built.
    ''' </summary>
    Private Sub lvMainList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvMainList.DoubleClick
        If Not MakePlaylistMode Then
            AddToPlayingNext()
        Else
            AddToPlaylist()
        End If
    End Sub

    ''' <summary>
    ''' Enter does the same as a double-click, so keyboard users can queue tracks.
    ''' </summary>
    Private Sub lvMainList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvMainList.KeyDown
        If e.KeyCode.Equals(Keys.Enter) Then
            If Not MakePlaylistMode Then
                AddToPlayingNext()
            Else
                AddToPlaylist()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies only the first selected library row into the queue's column layout, even when several
    ''' rows are selected. The columns become title, artist, album, type "song", advertiser (blank),
    ''' time text and file path. Library columns 3 and 4 (genre and year) are dropped.
    ''' </summary>
    Private Sub AddToPlayingNext()

        Dim li As ListViewItem

        If lvMainList.SelectedItems.Count > 0 Then

            AddDropTarget()

            li = New ListViewItem(lvMainList.SelectedItems.Item(0).Text)
            li.SubItems.Add(lvMainList.SelectedItems.Item(0).SubItems(1).Text)
            li.SubItems.Add(lvMainList.SelectedItems.Item(0).SubItems(2).Text)
            li.SubItems.Add("song")
            li.SubItems.Add("")
            li.SubItems.Add(lvMainList.SelectedItems.Item(0).SubItems(5).Text)
            li.SubItems.Add(lvMainList.SelectedItems.Item(0).SubItems(6).Text)

            ' Inserting at Count - 1 keeps the placeholder as the last row. Calling EnsureVisible
            ' on that last row scrolls the queue to its end.
            LVImmediatePlaylist.Items.Insert(LVImmediatePlaylist.Items.Count - 1, li)
            LVImmediatePlaylist.Items.Item(LVImmediatePlaylist.Items.Count - 1).EnsureVisible()
            LVImmediatePlaylist.Refresh()

            ' if the only 2 items in the immediateplaylist list are the track and the "Drag items above..."
            ' and the track is not playing, add the track to player
            If (LVImmediatePlaylist.Items.Count = 2 And _
                Not (MediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying _
                    Or MediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused)) Then

                ' With Count = 2, row 0 is the new track. Stopping right after setting the URL
                ' leaves the track loaded but not playing, and the labels and track bar are reset
                ' to show it as next.
                MediaPlayer1.URL = LVImmediatePlaylist.Items(0).SubItems(6).Text

                MediaPlayer1.Ctlcontrols.stop()
                Timer1.Enabled = False
                Me.Banner = Nothing
                lblTitle.Text = LVImmediatePlaylist.Items(0).Text
                lblArtist.Text = LVImmediatePlaylist.Items(0).SubItems(1).Text
                Label1.Text = "0:00"
                Label2.Text = LVImmediatePlaylist.Items(0).SubItems(5).Text

                TrackBar1.Value = 0

            End If

        End If

    End Sub

    ''' <summary>
    ''' Copies all selected library rows into lvCustomPlaylist. With DestinationIndex -1 they are
    ''' appended before the placeholder; otherwise they are inserted at that index. More than 200
    ''' rows need an OK first. Rows whose file path (column 6) is already in the playlist are always
    ''' skipped. Setting PlaylistChanged marks the playlist as modified even if every row turns out
    ''' to be a duplicate.
    ''' </summary>
    Private Sub AddToPlaylist(Optional ByVal DestinationIndex As Integer = -1)

        Dim AbortAllAdds As Boolean
        Dim AlreadyInList As Boolean
        Dim ListCount As Integer

        ' Becomes True once the user answers Cancel in frmConfirmation; after that, later
        ' duplicates are skipped without another prompt.
        Dim AlreadyConfirmed As Boolean = False
        Dim ConfirmResult As MsgBoxResult

        If lvMainList.SelectedItems.Count > 200 Then
            ConfirmResult = MsgBox("Are you sure you want to add " & _
                    lvMainList.SelectedItems.Count & " tracks to the playlist." & Chr(13) & _
                    "This may take a few minutes.", MsgBoxStyle.Exclamation + vbOKCancel)
            If ConfirmResult = MsgBoxResult.Cancel Then Exit Sub
        End If
        PlaylistChanged = True

        Cursor.Current = Cursors.WaitCursor

        Dim a As Integer
        ' dont add track to playlist if it's already there
        ' or if it is already being added as multiple selection (Ctrl or Shift)
        ListCount = lvMainList.SelectedItems.Count
        Do While a < ListCount
            Dim b As Integer = 0
            Dim fConfirm As frmConfirmation
            ' Stops at Count - 2 so the placeholder row is not compared.
            For b = 0 To lvCustomPlaylist.Items.Count - 2
                If lvMainList.SelectedItems.Item(a).SubItems(6).Text = _
                        lvCustomPlaylist.Items(b).SubItems(6).Text Then
                    AlreadyInList = True
                    If Not AlreadyConfirmed Then
                        fConfirm = New frmConfirmation
                        fConfirm.lblMessage.Text = lvMainList.SelectedItems.Item(a).Text & _
                                                        " is already in the playlist"
                        fConfirm.ShowDialog()
                        ConfirmResult = fConfirm.DialogResult
                        Cursor.Current = Cursors.WaitCursor
                        Me.Refresh()
                    End If
                    ' A Cancel answer stops further prompts, and Abort ends the whole add. Any
                    ' other answer skips just this one duplicate.
                    If ConfirmResult = MsgBoxResult.Cancel Then
                        AlreadyConfirmed = True
                    ElseIf ConfirmResult = MsgBoxResult.Abort Then
                        AbortAllAdds = True
                        ' do not add track
                    End If
                Else
                    AlreadyInList = False
                End If
                If AlreadyInList Then
                    lvMainList.SelectedItems.Item(a).Selected = False
                    a = a - 1
                    ListCount = ListCount - 1
                    Exit For
                End If
            Next
            If AbortAllAdds Then
                Exit Do
                ' can't use Return as it aborts the following code (to refresh statistics)
            End If
            a = a + 1
        Loop

        If Not AbortAllAdds Then

            Dim Min As Integer
            Dim Max As Integer
            Dim Step1 As Integer
            Dim LoopCount As Integer
            ' At a fixed index the selection is walked backwards, so each insert at the same index
            ' pushes the earlier ones down and the original order is kept. For example, selecting
            ' A, B, C with index 2 inserts C, then B, then A, which gives A, B, C from index 2.
            If DestinationIndex = -1 Then
                Min = 0
                Max = lvMainList.SelectedItems.Count - 1
                Step1 = 1
            Else
                Min = lvMainList.SelectedItems.Count - 1
                Max = 0
                Step1 = -1
            End If

            For LoopCount = Min To Max Step Step1

                Dim li As ListViewItem

                ' The row is cloned because a ListViewItem can belong to only one ListView, and
                ' the library must keep its own row.
                li = lvMainList.SelectedItems.Item(LoopCount).Clone

                If DestinationIndex > -1 Then
                    lvCustomPlaylist.Items.Insert(DestinationIndex, li)
                    lvCustomPlaylist.Items(DestinationIndex).Selected = True
                Else
                    lvCustomPlaylist.Items.Insert(lvCustomPlaylist.Items.Count - 1, li)
                    ' After inserting before the placeholder, Count - 2 is the row just added, so
                    ' all added rows end up selected.
                    lvCustomPlaylist.Items(lvCustomPlaylist.Items.Count - 2).Selected = True
                End If

            Next

            If DestinationIndex = -1 Then
                lvCustomPlaylist.Items.Item(lvCustomPlaylist.Items.Count - 1).EnsureVisible()
            End If

            lvCustomPlaylist.Refresh()

            TotalDuration()
        End If

        ' Runs even after an abort, so the selection label is always cleared.
        lblTracksSelected.Text = ""

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Rebuilds the library: scans each search path, empties the Tracks table, refills it and, when
    ''' All Music is shown, refills lvMainList. The menu item and the All Music button are disabled
    ''' for the duration because DoEvents lets other clicks run during the scan.
    ''' </summary>
    Public Sub RefreshMusicDatabase()

        Dim StringArray() As String
        Dim a As Integer
        Dim WasAutoMode As Boolean = False

        RefreshMusicDatabaseToolStripMenuItem.Enabled = False
        btnAllMusic.Enabled = False

        If lblPlaylistName.Text = "All Music" Then

            btnAutoDJ.Enabled = False

            ' The AutoDJ reads row indexes from lvMainList, which is about to be cleared.
            ' Suspending it leaves the queue and ad timer untouched, unlike AutoDJStop.
            If AutoMode Then
                AutoDJSuspend()
                WasAutoMode = True
            End If

        End If

        ' clear maini list if it displays All Music
        If lblPlaylistName.Text = "All Music" Then : lvMainList.Items.Clear() : End If

        ProgressBar1.Value = 5
        Panel1.Visible = True
        Label4.Text = "Searching for music files"
        TrackCount = 0
        ' An empty array, so paths from the previous scan are dropped before FindMP3Files runs.
        ReDim arrayPaths(-1)
        Application.DoEvents()

        StringArray = GetSearchPaths()

        'search for music files in listed directories
        For a = 0 To StringArray.Length - 1

            FindMP3Files(StringArray(a))

        Next

        Application.DoEvents()
        DeleteTrackRecords()

        Label4.Text = "Adding tracks to database..."
        Application.DoEvents()

        AddToDataBase()

        Label4.Text = "Adding tracks to table..."
        Application.DoEvents()

        ' Only the All Music view is refilled. Otherwise the library's new content is not shown,
        ' and the panel is hidden at once.
        If lblPlaylistName.Text = "All Music" Then
            AddToListView(False, True)
            Label4.Text = "Finished!"
        Else
            Panel1.Visible = False
            Label4.Text = ""
            Label5.Text = ""
        End If

        ' AutoDJStart rebuilds the shuffle order for the new row count, which is needed because
        ' the old indexes no longer match the list.
        If WasAutoMode Then AutoDJStart()
        ' Re-enabled in every case; this is harmless when it was never disabled, which happens
        ' when a named playlist is shown.
        btnAutoDJ.Enabled = True

        RefreshMusicDatabaseToolStripMenuItem.Enabled = True
        btnAllMusic.Enabled = True

    End Sub

    ''' <summary>
    ''' Double-click and Delete both remove the selected row from the queue.
    ''' </summary>
    Private Sub LVImmediatePlaylist_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVImmediatePlaylist.DoubleClick
        RemoveTrackFromPlayingNext()
    End Sub

    Private Sub LVImmediatePlaylist_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LVImmediatePlaylist.KeyDown
        If e.KeyCode.Equals(Keys.Delete) Then
            RemoveTrackFromPlayingNext()
        End If
    End Sub

    ''' <summary>
    ''' Removes only the first selected queue row and never the last (placeholder) row. Removing row
    ''' 0 while the player is stopped cues the new head row, or clears the display when only the
    ''' placeholder is left. While the player is playing or paused, the row is only removed and
    ''' playback goes on.
    ''' </summary>
    Private Sub RemoveTrackFromPlayingNext()

        If LVImmediatePlaylist.SelectedIndices.Count > 0 Then
            If LVImmediatePlaylist.SelectedIndices(0) <> LVImmediatePlaylist.Items.Count - 1 Then
                If LVImmediatePlaylist.SelectedIndices(0) = 0 Then
                    LVImmediatePlaylist.Items.RemoveAt(LVImmediatePlaylist.SelectedIndices(0))
                    If Not (MediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying _
                            Or MediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused) Then
                        If LVImmediatePlaylist.Items.Count > 1 Then
                            MediaPlayer1.URL = LVImmediatePlaylist.Items(0).SubItems(6).Text

                            MediaPlayer1.Ctlcontrols.stop()
                            Timer1.Enabled = False
                            Me.Banner = Nothing
                            lblTitle.Text = LVImmediatePlaylist.Items(0).Text
                            lblArtist.Text = LVImmediatePlaylist.Items(0).SubItems(1).Text
                            Label1.Text = "0:00"
                            ' Until the media opens its duration is 0 and the list's time text
                            ' stays. The \ operator rounds each Double operand to a whole number
                            ' before dividing, so a duration of 245.7 s shows as 4:06.
                            Label2.Text = LVImmediatePlaylist.Items(0).SubItems(5).Text
                            If MediaPlayer1.currentMedia.duration <> 0 Then Label2.Text = MediaPlayer1.currentMedia.duration \ 60 & ":" & _
                                            (CLng(MediaPlayer1.currentMedia.duration) Mod 60).ToString.PadLeft(2, "0")
                        Else
                            ' An empty URL unloads the player, since there is nothing left to cue.
                            MediaPlayer1.URL = ""
                            lblTitle.Text = ""
                            lblArtist.Text = ""
                            Label1.Text = "0:00"
                            Label2.Text = "0:00"
                            lblCountdown.Text = "0:00"
                        End If
                        TrackBar1.Value = 0
                    End If
                Else
                    LVImmediatePlaylist.Items.RemoveAt(LVImmediatePlaylist.SelectedIndices(0))
                End If
            End If
        End If
    End Sub

#Region " Sorting "

    ''' <summary>
    ''' Sorts the library by the clicked column and records it in SortColumn, which GoToLetter and
    ''' Search also use. All six headers are reset first so that only one carries the "(Sorted by)"
    ''' prefix.
    ''' </summary>
    Private Sub lvMainList_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvMainList.ColumnClick

        'Create a new instance of the ListViewItemComparer class
        'pass it to the Sort method.
        lvMainList.ListViewItemSorter = New ListViewItemComparer(e.Column)
        lvMainList.Sort()

        lvMainList.Columns(0).Text = "Title"
        lvMainList.Columns(1).Text = "Artist"
        lvMainList.Columns(2).Text = "Album"
        lvMainList.Columns(3).Text = "Genre"
        lvMainList.Columns(4).Text = "Year"
        lvMainList.Columns(5).Text = "Time"

        lvMainList.Columns(e.Column).Text = "(Sorted by) " & lvMainList.Columns(e.Column).Text.ToUpper
        SortColumn = e.Column

    End Sub

    ''' <summary>
    ''' Selects the first row whose text in the sort column starts with Letter, after the first
    ''' character is lowercased. Returns without a change when the list is empty or nothing matches.
    ''' The letter buttons pass lowercase letters, so the comparison matches in either case.
    ''' </summary>
    Private Sub GoToLetter(ByVal Letter As Char)

        Dim LetterCheck As Char
        Dim LoopCount As Integer

        If lvMainList.Items.Count = 0 Then Return

        Do
            ' Empty cells leave LetterCheck as it was, so an empty cell after a matching row
            ' cannot produce a false match.
            If lvMainList.Items(LoopCount).SubItems(SortColumn).Text.Length > 0 Then
                Dim ss As String = lvMainList.Items(LoopCount).SubItems(SortColumn).Text
                LetterCheck = LCase(ss.Chars(0))
            End If
            ' The counter is increased before the loop test, so the matching row is at LoopCount -
            ' 1.
            LoopCount = LoopCount + 1
            If LoopCount > lvMainList.Items.Count - 1 And LetterCheck <> Letter Then Return
        Loop Until LetterCheck = Letter

        lvMainList.Items(LoopCount - 1).Selected = True
        lvMainList.Select()
        lvMainList.EnsureVisible(LoopCount - 1) 'ensure 0 so that it fills entire list with this letter
        ' For a match at index 40, LoopCount is 41, so rows 40 and then 59 are made visible.
        ' Scrolling to row 59 moves the view down so that row 40 sits near the top.
        If LoopCount + 18 < lvMainList.Items.Count Then
            lvMainList.EnsureVisible(LoopCount + 18) 'ensure vis at end so that it fills entire list with this letter
        Else
            lvMainList.EnsureVisible(lvMainList.Items.Count - 1)
        End If

    End Sub

    ''' <summary>
    ''' Each letter button below only passes its lowercase letter to GoToLetter.
    ''' </summary>
    Private Sub btnA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnA.Click
        GoToLetter("a")
    End Sub

    Private Sub btnB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnB.Click
        GoToLetter("b")
    End Sub

    Private Sub btnC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnC.Click
        GoToLetter("c")
    End Sub

    Private Sub btnD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnD.Click
        GoToLetter("d")
    End Sub

    Private Sub btnE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnE.Click
        GoToLetter("e")
    End Sub

    Private Sub btnF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF.Click
        GoToLetter("f")
    End Sub

    Private Sub btnG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnG.Click
        GoToLetter("g")
    End Sub

    Private Sub btnH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnH.Click
        GoToLetter("h")
    End Sub

    Private Sub btnI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnI.Click
        GoToLetter("i")
    End Sub

    Private Sub btnJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJ.Click
        GoToLetter("j")
    End Sub

    Private Sub btnK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnK.Click
        GoToLetter("k")
    End Sub

    Private Sub bntL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntL.Click
        GoToLetter("l")
    End Sub

    Private Sub btnM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnM.Click
        GoToLetter("m")
    End Sub

    Private Sub btnN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnN.Click
        GoToLetter("n")
    End Sub

    Private Sub btnO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnO.Click
        GoToLetter("o")
    End Sub

    Private Sub btnP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnP.Click
        GoToLetter("p")
    End Sub

    Private Sub btnQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQ.Click
        GoToLetter("q")
    End Sub

    Private Sub btnR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnR.Click
        GoToLetter("r")
    End Sub

    Private Sub btnS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnS.Click
        GoToLetter("s")
    End Sub

    Private Sub btnT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnT.Click
        GoToLetter("t")
    End Sub

    Private Sub btnU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnU.Click
        GoToLetter("u")
    End Sub

    Private Sub btnV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnV.Click
        GoToLetter("v")
    End Sub

    Private Sub btnW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnW.Click
        GoToLetter("w")
    End Sub

    Private Sub btnX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnX.Click
        GoToLetter("x")
    End Sub

    Private Sub btnY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnY.Click
        GoToLetter("y")
    End Sub

    Private Sub btnZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZ.Click
        GoToLetter("z")
    End Sub

#End Region

    ''' <summary>
    ''' Appends one row to Tracks_played in radiomachineLog.mdb, holding the shown title and artist,
    ''' the strAlbum, strType and strAdvertiser fields, and the current time. FillSchema loads only
    ''' the column layout, not the existing rows. Update then sends the single added row as an
    ''' INSERT, which the command builder supplies. Errors are shown only while AutoMode is on;
    ''' otherwise they are dropped.
    ''' </summary>
    Private Sub LogTrack()

        Dim stringFilename As String
        stringFilename = Application.StartupPath & "\radiomachineLog.mdb"

        Dim myConnection As OleDbConnection
        myConnection = New OleDbConnection
        myConnection.ConnectionString = "Data Source=" & Chr(34) & stringFilename & Chr(34) & ";" & _
                            "Jet OLEDB:Engine Type=4;" & _
                            "Provider=" & Chr(34) & "Microsoft.Jet.OLEDB.4.0" & Chr(34) & ";"

        Dim myCommand As OleDbCommand
        myCommand = New OleDbCommand("SELECT * From Tracks_played", myConnection)

        Dim myDataSet As DataSet = New DataSet
        Dim myDataAdapter As OleDbDataAdapter = New OleDbDataAdapter
        myDataAdapter.SelectCommand = myCommand
        ' Construct the Command objects for data update and deletion.
        Dim myBuilder As OleDbCommandBuilder = New OleDbCommandBuilder(myDataAdapter)
        ' Square brackets quote the generated column names, such as name and type, in the SQL that
        ' is built.
        myBuilder.QuotePrefix = "["
        myBuilder.QuoteSuffix = "]"

        Try

            myConnection.Open()

            myDataAdapter.FillSchema(myDataSet, SchemaType.Source)

            ' Songs never log an advertiser, so a value left over from an earlier ad is not
            ' recorded.
            If strType = "song" Then strAdvertiser = ""
            Dim myDataRow As DataRow = myDataSet.Tables(0).NewRow
            myDataRow.Item("name") = lblTitle.Text
            myDataRow.Item("artist") = lblArtist.Text
            myDataRow.Item("album") = strAlbum
            myDataRow.Item("type") = strType
            myDataRow.Item("advertiser") = strAdvertiser
            myDataRow.Item("time_played") = Now
            myDataSet.Tables(0).Rows.Add(myDataRow)

            myDataAdapter.UpdateCommand = myBuilder.GetInsertCommand()

            myDataAdapter.Update(myDataSet.Tables(0))

        Catch exp As Exception
            If AutoMode Then : MsgBox(exp.ToString) : End If
        Finally
            If myConnection.State = ConnectionState.Open Then : myConnection.Close() : End If
            If myDataSet IsNot Nothing Then myDataSet = Nothing
        End Try

    End Sub

#Region " AutoDJ "

    ''' <summary>
    ''' A single button toggles between starting and stopping, based on AutoMode.
    ''' </summary>
    Private Sub btnAutoDJ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAutoDJ.Click

        If AutoMode = False Then
            AutoDJStart()
        Else
            AutoDJStop()
        End If

    End Sub

    ''' <summary>
    ''' The manual Break button is disabled while the AutoDJ runs. CheckForCurrentPlaylist must run
    ''' before AutoDJ, because it loads the list and creates AutoDJMusic and AutoDJProductions,
    ''' which AutoDJ reads.
    ''' </summary>
    Private Sub AutoDJStart()

        ' change label on button, resuming AutoDJ
        btnAutoDJ.Text = "Stop Auto DJ"
        btnAutoDJ.ForeColor = Color.Coral
        toolTip1.SetToolTip(btnAutoDJ, "Click to Stop" & Chr(13) & "the AutoDJ.")

        ' set AutoMode to True so that AutoDJ can run
        AutoMode = True
        lblAutoDJ.Visible = True
        ProgressBarAutoDJ.Visible = True
        btnBreak.Enabled = False

        CheckForCurrentPlaylist()

        'commence AutoDJ process
        AutoDJ()

    End Sub

    ''' <summary>
    ''' Unlike AutoDJSuspend, this resets the button and clears the queue down to the placeholder
    ''' row, including the head row. It also stops the ad-break timer.
    ''' </summary>
    Private Sub AutoDJStop()

        ' change label on button
        btnAutoDJ.Text = "Start Auto DJ"
        btnAutoDJ.ForeColor = Color.DodgerBlue
        toolTip1.SetToolTip(btnAutoDJ, "Click to Start" & Chr(13) & "the AutoDJ.")

        ' set AutoMode to False so that AutoDJ stops
        AutoMode = False
        lblAutoDJ.Visible = False
        ProgressBarAutoDJ.Visible = False
        btnBreak.Enabled = True

        ' remove all items to be played from list
        While (LVImmediatePlaylist.Items.Count <> 1)
            LVImmediatePlaylist.Items.Item(0).Remove()
        End While

        ' stop timer which puts in ad breaks (or shouldn't be going anyway)
        timerAutoDJEvents.Enabled = False

    End Sub

    ''' <summary>
    ''' Only turns AutoMode off and hides the indicators. The queue, the button text and
    ''' timerAutoDJEvents are left as they are, so AutoDJStart can resume from this state.
    ''' </summary>
    Private Sub AutoDJSuspend()
        AutoMode = False
        lblAutoDJ.Visible = False
        ProgressBarAutoDJ.Visible = False
    End Sub

    ''' <summary>
    ''' While timerPlaylistDuration is running, the main list is reloaded from CurrentPlaylist, the
    ''' labels are set and the queue is cleared. The AutoDJ is then initialised with that playlist's
    ''' shuffle setting. Otherwise All Music always shuffles, and a displayed playlist uses its own
    ''' setting.
    ''' </summary>
    Private Sub CheckForCurrentPlaylist()

        If timerPlaylistDuration.Enabled Then

            Try
                If Playlists1 Is Nothing Then
                    Playlists1 = New Playlists
                End If
                Playlists1.BuildDataset()
                Playlists1.FillLVMainList(CurrentPlaylist.Number, CurrentPlaylist.Shuffle)

                lblPlaylistName.Text = "Playlist: " & CurrentPlaylist.Name & " Playing Now"
                lblAutoDJ.Text = "Auto DJ Now Playing Playlist: " & CurrentPlaylist.Name
                If Me.Banner IsNot Nothing Then Me.Banner.Width = lblAutoDJ.Width
                btnAllMusic.Visible = True

                ' remove all items to be played from list
                While (LVImmediatePlaylist.Items.Count <> 1)
                    LVImmediatePlaylist.Items.Item(0).Remove()
                End While

                ' reset shuffle
                If Not CurrentPlaylist.Shuffle Then
                    ' A playlist that does not shuffle has its saved play order reset.
                    Playlists1.ResetShuffle(CurrentPlaylist.Number)
                End If

                ' Playlists1 is kept while a playlist is being built; otherwise it is finished and
                ' released here.
                If Not MakePlaylistMode Then
                    Playlists1.FinishUp()
                    Playlists1 = Nothing
                End If

            Catch

            End Try

            AutoDJInitialise(CurrentPlaylist.Shuffle, True)

        Else

            If lblPlaylistName.Text = "All Music" _
            Then AutoDJInitialise(True, True) _
            Else AutoDJInitialise(DisplayPlaylist.Shuffle, True)

        End If

    End Sub

    ''' <summary>
    ''' Creates a new AutoDJ_Music over lvMainList's current row count, so it must be called after
    ''' that list is filled. When RefreshProductions is set, it also reloads the productions and
    ''' schedules the first ad break.
    ''' </summary>
    Private Sub AutoDJInitialise(ByVal Shuffle As Boolean, ByVal RefreshProductions As Boolean)

        If AutoDJMusic IsNot Nothing Then AutoDJMusic = Nothing
        AutoDJMusic = New AutoDJ_Music(lvMainList.Items.Count, Shuffle)

        If RefreshProductions Then

            ' load production info, ads, warnings, end lines...
            ' resets all production items
            If AutoDJProductions IsNot Nothing Then AutoDJProductions = Nothing
            AutoDJProductions = New AutoDJ_Productions()

            ' start timer
            If AutoDJProductions.BreaksPerHour = 3 Then
                nextAdBreakTime = Now.AddMinutes(20)
            Else
                nextAdBreakTime = Now.AddMinutes(30)
            End If
            timerAutoDJEvents.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Tops the queue up to five rows, which is four entries plus the placeholder. Each pass adds a
    ''' production item while an ad break is requested or still in progress and productions exist;
    ''' otherwise it adds a library track. DoEvents after each insert keeps the form responsive.
    ''' Once the queue is full, a stopped player gets timerStartPlay started.
    ''' </summary>
    Private Sub AutoDJ()

        Dim i As Integer
        Dim li As ListViewItem

        While LVImmediatePlaylist.Items.Count < 5

            ' play either breaks or tracks here
            If (PlayAdBreak Or AutoDJProductions.AdBreakPlaying) _
                    And AutoDJProductions.HasProductions Then

                ' The request flag is cleared once the break starts; later passes continue the
                ' break only while AdBreakPlaying is True.
                PlayAdBreak = False
                Dim nextTrack As Track = AutoDJProductions.NextItem
                ' Production rows leave artist, album and time blank and put the type and
                ' advertiser in columns 3 and 4, which LogTrack's fields mirror.
                li = New ListViewItem(nextTrack.Title)
                li.SubItems.Add("")
                li.SubItems.Add("")
                li.SubItems.Add(nextTrack.Type)
                li.SubItems.Add(nextTrack.Advertiser)
                li.SubItems.Add("")
                li.SubItems.Add(nextTrack.FilePath)

            Else

                ' check if end of playlist reached
                If AutoDJMusic.PlaylistFinished Then
                    ' At the end of a named playlist the AutoDJ switches to All Music.
                    ' AddToListView runs events, so AutoMode may have been turned off meanwhile,
                    ' and in that case the fill stops.
                    If lblPlaylistName.Text <> "All Music" Then
                        lvMainList.Items.Clear()    ' clear the main list and update with alltracks
                        AddToListView(True, True)   ' this will also reset shuffle
                        lblPlaylistName.Text = "All Music"
                        lblAutoDJ.Text = "Auto DJ Now Playing"
                        If Me.Banner IsNot Nothing Then Me.Banner.Width = lblAutoDJ.Width
                        btnAllMusic.Visible = False
                        If Not AutoMode Then Exit Sub
                    End If
                    ' reset the shuffle configuration
                    If AutoDJMusic IsNot Nothing Then AutoDJMusic = Nothing
                    ' A new shuffled order is built over the current row count, whether the
                    ' playlist was named or All Music.
                    AutoDJMusic = New AutoDJ_Music(lvMainList.Items.Count, True)
                End If

                ' check again, otherwise all music doesn't refresh properly
                ' and this can't be moved to some other place that would do this more logically
                If lvMainList.Items.Count = 0 Then
                    MsgBox("There needs to be at least one track in the main list for the AutoDJ to work." & Chr(13) & _
                        "Try refreshing the music database" & Chr(13) & "File -> Refresh Music Database", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
                    AutoDJStop()
                    Exit Sub
                End If

                ' NextItem gives an index into lvMainList, so the row count used to build
                ' AutoDJMusic must still match the list.
                i = AutoDJMusic.NextItem()
                li = New ListViewItem(lvMainList.Items(i).Text)
                li.SubItems.Add(lvMainList.Items(i).SubItems(1).Text)
                li.SubItems.Add(lvMainList.Items(i).SubItems(2).Text)
                li.SubItems.Add("song")
                li.SubItems.Add("")
                li.SubItems.Add(lvMainList.Items(i).SubItems(5).Text)
                li.SubItems.Add(lvMainList.Items(i).SubItems(6).Text)

                ' While a playlist is being built, the user's library selection is left alone.
                If Not MakePlaylistMode Then
                    lvMainList.Items(i).Selected = True
                    lvMainList.Select()
                    lvMainList.EnsureVisible(i)
                End If

            End If

            LVImmediatePlaylist.Items.Insert(LVImmediatePlaylist.Items.Count - 1, li)
            LVImmediatePlaylist.Items(LVImmediatePlaylist.Items.Count - 1).EnsureVisible()
            LVImmediatePlaylist.Refresh()
            Application.DoEvents()

        End While

        If Not (MediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Or MediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused) Then timerStartPlay.Start()

    End Sub

#End Region

#Region " Tool tips "

    ''' <summary>
    ''' Delays are in milliseconds: tips appear after half a second and disappear after five
    ''' seconds.
    ''' </summary>
    Private Sub InitialiseToolTips()

        toolTip1.InitialDelay = 500
        toolTip1.ReshowDelay = 100
        toolTip1.AutoPopDelay = 5000
        toolTip1.IsBalloon = False
        toolTip1.UseFading = False
        toolTip1.ShowAlways = False

        toolTip1.SetToolTip(lvMainList, "Double click on a track (or press Enter)" & Chr(13) & "to place it in the Playing Next list.")
        toolTip1.SetToolTip(LVImmediatePlaylist, "Double click on a track (or press Delete)" & Chr(13) & "to remove it from the playlist.")
        toolTip1.SetToolTip(lvCustomPlaylist, "Double click on a track (or press Delete)" & Chr(13) & "to remove it from the playlist.")
        toolTip1.SetToolTip(btnPlay, "Click (or press Spacebar)" & Chr(13) & "to play the next track.")
        toolTip1.SetToolTip(btnBreak, "Click to add a break for speaking" & Chr(13) & "before playing the next track.")
        toolTip1.SetToolTip(btnAutoDJ, "Click to Start" & Chr(13) & "the AutoDJ.")

        toolTip1.Active = True

    End Sub

    ''' <summary>
    ''' Turns all tooltips on or off at once.
    ''' </summary>
    Public Sub ToolTips(ByVal Show As Boolean)
        If Show Then
            toolTip1.Active = True
        Else
            toolTip1.Active = False
        End If
    End Sub

#End Region

#Region " Break "

    ''' <summary>
    ''' Inserts a "[Break]" row before the placeholder, but only when the AutoDJ is off. Index Count
    ''' - 2 is the last real row, so two breaks never sit side by side. With only the placeholder
    ''' present, Math.Max sends the check to row 0, the placeholder itself.
    ''' </summary>
    Private Sub btnBreak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBreak.Click

        Dim li As ListViewItem

        ' don't allow breaks when autodj is running
        If Not AutoMode And LVImmediatePlaylist.Items.Count > 0 Then
            ' only insert new break if last track is not a break
            If LVImmediatePlaylist.Items.Item(Math.Max(0, LVImmediatePlaylist.Items.Count - 2)).Text <> "[Break]" Then

                li = New ListViewItem("[Break]")
                li.SubItems.Add("")
                li.SubItems.Add("")
                li.SubItems.Add("")
                li.SubItems.Add("")
                li.SubItems.Add("")
                ' The path column holds "[Break]" in place of a file path.
                li.SubItems.Add("[Break]")

                LVImmediatePlaylist.Items.Insert(LVImmediatePlaylist.Items.Count - 1, li)
                LVImmediatePlaylist.Items.Item(LVImmediatePlaylist.Items.Count - 1).EnsureVisible()
                LVImmediatePlaylist.Refresh()

            End If
        End If

    End Sub

#End Region

#Region " Search "

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Search()
    End Sub

    ''' <summary>
    ''' While the search box has focus, Enter clicks Search. Clearing AcceptButton on leaving lets
    ''' Enter in lvMainList reach its KeyDown handler.
    ''' </summary>
    Private Sub txtSearch_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.GotFocus
        AcceptButton = btnSearch
    End Sub

    Private Sub txtSearch_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.LostFocus
        AcceptButton = Nothing
    End Sub

    ''' <summary>
    ''' Runs a case-insensitive substring search in the sort column, starting at SearchIndex, which
    ''' keeps its value between calls. Repeated clicks therefore find the next match. Past the end,
    ''' a message is shown, SearchIndex goes back to 0 and the button label is reset.
    ''' </summary>
    Private Sub Search()

        Dim SearchWord As String
        Dim SearchLength As Integer
        Dim SearchResult As Integer

        SearchWord = txtSearch.Text
        SearchResult = 1
        SearchLength = txtSearch.Text.Length
        If SearchLength = 0 Then Exit Sub 'if there is no text to find

        Do
            If SearchIndex > lvMainList.Items.Count - 1 Then
                MsgBox("Search word not found in " & lvMainList.Columns(SortColumn).Text, MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
                SearchIndex = 0
                btnSearch.Text = "Search"
                Exit Sub
            End If
            If lvMainList.Items(SearchIndex).SubItems(SortColumn).Text.Length > 0 Then
                Dim ss As String = lvMainList.Items(SearchIndex).SubItems(SortColumn).Text
                Dim OtherStringPosition As Integer
                ' Every start offset where the word fits is tried. For "lo" in "Hello" the offsets
                ' are 0 to 3, and the match is at 3. A cell shorter than the word tries no offsets
                ' and keeps the previous nonzero result.
                For OtherStringPosition = 0 To ss.Length - SearchLength
                    SearchResult = String.Compare(SearchWord, 0, ss, OtherStringPosition, SearchLength, True)
                    Application.DoEvents()
                    If SearchResult = 0 Then Exit For
                Next
            End If
            ' Increased before the loop test, so the match is at SearchIndex - 1 and the next
            ' search starts on the row after it.
            SearchIndex = SearchIndex + 1
        Loop Until SearchResult = 0

        ' MultiSelect is turned off so that only the match is selected. It is turned back on only
        ' in playlist-building mode.
        lvMainList.MultiSelect = False
        lvMainList.Items(SearchIndex - 1).Focused = True
        lvMainList.Items(SearchIndex - 1).Selected = True
        lvMainList.Select()
        lvMainList.EnsureVisible(SearchIndex - 1) 'ensure 0 so that it fills entire list from the match
        If SearchIndex + 18 < lvMainList.Items.Count Then
            lvMainList.EnsureVisible(SearchIndex + 18) 'ensure vis at end so that it fills entire list from the match
        Else
            lvMainList.EnsureVisible(lvMainList.Items.Count - 1)
        End If

        btnSearch.Text = "Find next"
        If MakePlaylistMode Then lvMainList.MultiSelect = True

    End Sub

#End Region

End Class
