' Switches the main form between its immediate "playing next" mode and a custom playlist editor,
' and handles drag and drop of tracks between the main track list, the immediate playlist and the
' custom playlist. MouseDown on each list records the list's name in the shared DragSource, and
' the drop handlers read it to decide whether a drop is a move (insert a clone, remove the
' original) or a copy. Both playlists keep a marker row as their last row; it is the fallback drop
' target, and the drag and remove code skips it. Editing runs from EditCustomPlaylist to
' btnFinished_Click, which swap control visibility and create and discard Playlists1. In between,
' PlaylistChanged and lbPlaylists_PreviousIndex track unsaved edits and the playlist being edited,
' and every switch or exit validates start times and checks the password before saving.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '***  Immediate Mode controls ***
    '***  Custom Playlist Controls ***


#Region " Immediate Playlist Routines "

    ''' <summary>
    ''' Editing the search text resets the button caption and SearchIndex to 0, so the next search
    ''' starts from the beginning instead of continuing from an earlier match.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSearch.TextChanged
        btnSearch.Text = "Search"
        SearchIndex = 0
    End Sub

    ''' <summary>
    ''' A drag starts only when the first selected row is not the final row, the marker added by
    ''' AddDropTarget; the drop handler decides whether the original is removed.
    ''' </summary>
    Private Sub LVImmediatePlaylist_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles LVImmediatePlaylist.ItemDrag
        ' don't allow the "Drop track here to pick track for playing next" marker to be dragged
        If LVImmediatePlaylist.SelectedIndices(0) <> (LVImmediatePlaylist.Items.Count - 1) Then
            Me.DoDragDrop(e.Item, DragDropEffects.Copy)
        End If
    End Sub

    ''' <summary>
    ''' Rows from the main track list are offered as copies; with DragSource set to "lvMainList",
    ''' the drop handlers never remove the source row.
    ''' </summary>
    Private Sub lvMainList_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lvMainList.ItemDrag
        Me.DoDragDrop(e.Item, DragDropEffects.Copy)
    End Sub

    ''' <summary>
    ''' MouseDown comes before ItemDrag, so DragSource already names this list when a drop handler
    ''' runs.
    ''' </summary>
    Private Sub LVImmediatePlaylist_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LVImmediatePlaylist.MouseDown
        DragSource = "LVImmediatePlaylist"

    End Sub

    Private Sub lvMainList_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvMainList.MouseDown
        DragSource = "lvMainList"

    End Sub


    ''' <summary>
    ''' Only ListViewItem payloads are accepted here; unlike the custom playlist, files dragged from
    ''' the shell get no effect.
    ''' </summary>
    Private Sub LVImmediatePlaylist_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LVImmediatePlaylist.DragEnter

        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem", False) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    ''' <summary>
    ''' A clone of the dragged item is inserted before the row under the pointer, or before the last
    ''' (marker) row when the pointer is over empty space, so a dropped track never lands after the
    ''' marker.
    ''' </summary>
    Private Sub LVImmediatePlaylist_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LVImmediatePlaylist.DragDrop
        Dim x As Integer, y As Integer
        Dim liObject As ListViewItem

        ' Unpack the ListView control from sender
        Dim lv As ListView = CType(sender, ListView)
        ' Drop coordinates arrive in screen space and are converted to client coordinates for
        ' GetItemAt.
        Dim p As Point
        p = lv.PointToClient(New Point(e.X, e.Y))
        x = p.X
        p = lv.PointToClient(New Point(e.X, e.Y))
        y = p.Y

        ' Check and see if the DataObject contains ListViewItem data
        If (e.Data.GetDataPresent("System.Windows.Forms.ListViewItem", False)) Then
            ' Get the item that is being moved
            Dim lvItem As ListViewItem = CType(e.Data.GetData("System.Windows.Forms.ListViewItem"), ListViewItem)

            ' Get the item that is currently under the mouse pointer
            If CType(sender, System.Windows.Forms.ListView).GetItemAt(x, y) Is Nothing Then
                liObject = CType(sender, System.Windows.Forms.ListView).Items(LVImmediatePlaylist.Items.Count - 1)
            Else
                liObject = CType(sender, System.Windows.Forms.ListView).GetItemAt(x, y)
            End If
            ' Inserting at the target's index pushes the target row down; for example, dropping on
            ' row 2 of a 5-row list puts the clone at index 2 and moves the old row 2 to index 3.
            Dim Dropped As ListViewItem = lv.Items.Insert(liObject.Index, lvItem.Clone)


            ' Removing the original after inserting its clone turns a drag inside this list into a
            ' move; drags from lvMainList keep their source row, so they act as copies.
            If DragSource = "LVImmediatePlaylist" Then lvItem.Remove()
            'Highlight the track above "[Drop Track Here...]", so that a track dragged to "[Drop Track Here...]"
            'will be placed before it, not after
            Dropped.Selected = True
            LVImmediatePlaylist.Refresh()

            'Cue the first item in the player, so that Play starts it.
            If Not (MediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Or MediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused) Then
                ' Only when the player is neither playing nor paused is the head of the list cued.
                ' Sub-item 6 holds the track's file path, and stopping right after setting the URL
                ' leaves that track loaded but not running.
                MediaPlayer1.URL = LVImmediatePlaylist.Items(0).SubItems(6).Text
                MediaPlayer1.Ctlcontrols.stop()
                ' Timer1 is switched off and Banner cleared while the cued track sits stopped.
                Timer1.Enabled = False
                Banner = Nothing
                lblTitle.Text = LVImmediatePlaylist.Items(0).Text
                lblArtist.Text = LVImmediatePlaylist.Items(0).SubItems(1).Text
                Label1.Text = "0:00" 'track progress in minutes:seconds
                ' For a duration of 245.7 s the minutes are CLng(245.7) \ 60 = 4 and the seconds
                ' CLng(245.7) Mod 60 = 6, padded to "06", giving "4:06".
                Label2.Text = CLng(MediaPlayer1.currentMedia.duration) \ 60 & ":" & _
                  CStr(CLng(MediaPlayer1.currentMedia.duration) Mod 60).PadLeft(2, "0"c)
                ' The track bar goes back to its start to match the "0:00" position label.
                TrackBar1.Value = 0
            End If

        End If

    End Sub


    ''' <summary>
    ''' Uses the same pointer-to-row rule as the drop handler, so the highlighted row is the one the
    ''' track will be inserted before.
    ''' </summary>
    Private Sub LVImmediatePlaylist_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LVImmediatePlaylist.DragOver


        Dim x As Integer, y As Integer
        Dim liObject As ListViewItem

        Dim lv As ListView = CType(sender, ListView)
        Dim p As Point
        p = lv.PointToClient(New Point(e.X, e.Y))
        x = p.X
        p = lv.PointToClient(New Point(e.X, e.Y))
        y = p.Y

        ' Over empty space below the rows, the last row, the marker, becomes the target.
        If CType(sender, System.Windows.Forms.ListView).GetItemAt(x, y) Is Nothing Then
            liObject = CType(sender, System.Windows.Forms.ListView).Items(LVImmediatePlaylist.Items.Count - 1)
        Else
            liObject = CType(sender, System.Windows.Forms.ListView).GetItemAt(x, y)
        End If
        ' The row under the pointer is selected while dragging, showing where the drop goes.
        LVImmediatePlaylist.Items(liObject.Index).Selected = True
        ' Focusing the list keeps the selected target row visible while the drag continues.
        LVImmediatePlaylist.Select()

    End Sub


#End Region


    ''' <summary>
    ''' Appends the marker row to the immediate playlist unless its last row already is one, so
    ''' repeated calls leave exactly one marker at the end; the marker is recognised by
    ''' "[DropTarget]" in sub-item 6.
    ''' </summary>
    Private Sub AddDropTarget()

        ' An empty list is checked first, because reading its last item would use index -1.
        If LVImmediatePlaylist.Items.Count > 0 Then
            If LVImmediatePlaylist.Items(LVImmediatePlaylist.Items.Count - 1).SubItems(6).Text = "[DropTarget]" Then Exit Sub
        End If


        ' The item text is sub-item 0, so five blank sub-items put "[DropTarget]" at sub-item 6,
        ' the column that holds a real track's file path.
        Dim li As New ListViewItem("")
        li.SubItems.Add("")
        li.SubItems.Add("")
        li.SubItems.Add("")
        li.SubItems.Add("")
        li.SubItems.Add("")
        li.SubItems.Add("[DropTarget]")
        LVImmediatePlaylist.Items.Add(li)

    End Sub

#Region "Custom Playlist Routines"

    ''' <summary>
    ''' Puts the form into editing mode for playlist index i: it hides the immediate-mode controls,
    ''' shows the editor, loads the playlist data and selects row i. With no saved playlists, it
    ''' opens a blank new playlist instead.
    ''' </summary>
    Private Sub EditCustomPlaylist(ByVal i As Integer)
        Cursor.Current = Cursors.WaitCursor
        ' Playlists1 is created here when missing and set to Nothing in btnFinished_Click, so each
        ' editing session starts from fresh playlist state.
        If Playlists1 Is Nothing Then Playlists1 = New Playlists

        ' MakePlaylistMode stays True until btnFinished_Click clears it.
        MakePlaylistMode = True
        lbPlaylists_PreviousIndex = i
        'Turn off immediate mode controls that have just been enabled unconditionally in the designer
        MyControlArray.RemoveButtons()
        RadioButton1.Visible = False : RadioButton2.Visible = False : RadioButton3.Visible = False : RadioButton4.Visible = False
        LVImmediatePlaylist.Visible = False : GroupBox1.Visible = False : Label6.Visible = False
        btnPlay.Visible = False : btnBreak.Visible = False

        'Turn on custom playlist controls
        lvCustomPlaylist.Visible = True : Label7.Visible = True : Label8.Visible = True
        Label9.Visible = True : Label10.Visible = True
        lbPlaylists.Visible = True : DatePicker.Visible = True : TimePicker.Visible = True
        editDescription.Visible = True : btnNewPlaylist.Visible = True
        btnBrowse.Visible = True : btnFinished.Visible = True
        btnRemovePlaylist.Visible = True : chkAutoPlay.Visible = True
        chkShuffle.Visible = True : EditPlaylistsToolStripMenuItem.Enabled = False

        lblTrackCount.BringToFront() : lblTrackCount.Visible = True
        lblTotalTime.BringToFront() : lblTotalTime.Visible = True
        btnAddToPlaylist.Visible = True : btnRemoveFromPlaylist.Visible = True : lblTracksSelected.Visible = True

        ' The main list narrows from 520 to 472 pixels while editing, and btnFinished_Click
        ' restores 520; MultiSelect lets several tracks be picked for btnAddToPlaylist at once.
        lvMainList.Width = 472
        lvMainList.MultiSelect = True
        toolTip1.SetToolTip(lvMainList, "Double click on a track (or press Enter)" & vbCr _
         & "to place it in the playlist")


        ' The dataset is built before PositionChanged loads playlist i and before UpdatePickList
        ' fills the picker from it.
        Playlists1.BuildDataset()
        Playlists1.PositionChanged(i)
        TotalDuration()


        ' This matches the index assigned to lbPlaylists.SelectedIndex below, so
        ' lbPlaylists_SelectedIndexChanged sees no switch and does no save.
        lbPlaylists_PreviousIndex = i
        Playlists1.UpdatePickList()


        If lbPlaylists.Items.Count > 0 Then
            lbPlaylists.SelectedIndex = i
            lbPlaylists.Refresh()
        Else
            ' With no saved playlists, the editor goes straight to creating one.
            NewPlaylist()
        End If

        ' Cleared last, so the session starts unmodified whatever change events fired while
        ' loading.
        PlaylistChanged = False
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnAddToPlaylist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddToPlaylist.Click
        ' Passes -1 where lvCustomPlaylist_DragDrop passes the index of the row under the pointer.
        AddToPlaylist(-1)
    End Sub

    ''' <summary>
    ''' Removes every selected row except the last (marker) row, then recomputes the totals and
    ''' flags the playlist as changed; with nothing selected it does nothing.
    ''' </summary>
    Private Sub RemoveFromPlaylist()

        If lvCustomPlaylist.SelectedItems.Count > 0 Then
            Cursor.Current = Cursors.WaitCursor
            ' Walks the selection from the end so earlier positions stay valid; for example, with
            ' indices 1 and 3 selected, index 3 goes first, then index 1, while a forward walk
            ' would run past the shrinking SelectedItems collection.
            For i As Integer = lvCustomPlaylist.SelectedItems.Count - 1 To 0 Step -1
                'don't let the last "Drop tracks..." dummy row be removed
                If lvCustomPlaylist.SelectedIndices(i) <> lvCustomPlaylist.Items.Count - 1 Then
                    lvCustomPlaylist.SelectedItems(i).Remove()
                End If
            Next 'i

            TotalDuration()
            PlaylistChanged = True
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub btnRemoveFromPlaylist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveFromPlaylist.Click
        RemoveFromPlaylist()
    End Sub


    ''' <summary>
    ''' The Delete key, a double-click and the Remove button all go through RemoveFromPlaylist.
    ''' </summary>
    Private Sub lvCustomPlaylist_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvCustomPlaylist.KeyDown
        If e.KeyCode.Equals(Keys.Delete) Then
            RemoveFromPlaylist()
        End If
    End Sub

    Private Sub lvCustomPlaylist_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvCustomPlaylist.DoubleClick
        RemoveFromPlaylist()
    End Sub


    ''' <summary>
    ''' Before starting a new playlist, pending edits are saved when start-time validation and the
    ''' password check both pass. A failed validation cancels the new playlist, while a failed
    ''' password skips the save and still opens the blank editor.
    ''' </summary>
    Private Sub btnNewPlaylist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewPlaylist.Click
        If PlaylistChanged Then
            ' The start time is the picked day at midnight plus the TimePicker's hour and minute;
            ' for example, a time of 20:35 gives that day at 20:35:00, and the seconds are
            ' dropped.
            If Playlists1.ValidateStartTimes(DateSerial(DatePicker.Value.Year, DatePicker.Value.Month, DatePicker.Value.Day).AddHours(TimePicker.Value.Hour).AddMinutes(TimePicker.Value.Minute), chkAutoPlay.Checked, lbPlaylists_PreviousIndex) = False Then
                Exit Sub
            End If
            ' The password is checked for lbPlaylists_PreviousIndex, the playlist the editor
            ' currently holds.
            If Playlists1.CheckPassword(lbPlaylists_PreviousIndex, AdminPW) Then
                If lbPlaylists.SelectedIndex > -1 Then
                    'this will prompt for a password if one is required
                    '(for updating an existing playlist)
                    Cursor.Current = Cursors.WaitCursor
                    Playlists1.UpdatePlaylists(lbPlaylists.SelectedIndex)
                End If
            End If
        End If
        ' Reached whether or not the edits were saved, except when validation failed.
        NewPlaylist()
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Resets the editor for a new playlist: the name box replaces the picker list, password fields
    ''' appear, and the date defaults to a week ahead with the pickers disabled until auto-play is
    ''' ticked. AddingPlaylistRow makes btnFinished_Click add a row instead of updating one.
    ''' </summary>
    Private Sub NewPlaylist()

        AddingPlaylistRow = True
        lbPlaylists.Visible = False

        editPlaylistName.Visible = True
        btnNewPlaylist.Visible = False
        btnRemovePlaylist.Visible = False
        lblPassword.Visible = True
        editPassword.Visible = True
        Label12.Visible = True

        lblTrackCount.Text = "0 Tracks"
        lblTotalTime.Text = "Duration 0:00:00"

        ' MinDate set to now keeps past days out of the picker.
        DatePicker.MinDate = Now
        DatePicker.Value = Now.AddDays(7)
        ' Disabled directly because chkAutoPlay may already be unchecked, and then the assignment
        ' below raises no CheckedChanged to disable them.
        DatePicker.Enabled = False
        TimePicker.Enabled = False
        chkAutoPlay.Checked = False
        chkShuffle.Checked = True
        ' Setting these defaults raises the TextChanged handlers that set PlaylistChanged, which
        ' is why the flag is cleared only after them.
        editDescription.Text = "e.g. Friday night heavy metal"

        'create a temp playlist for editing with it's destination name
        lvCustomPlaylist.Items.Clear()
        Playlists1.AddPlaylistDropTarget()

        PlaylistChanged = False
        editPlaylistName.Select()


    End Sub

    ''' <summary>
    ''' Acts only on a real selection that differs from the loaded playlist, so setting the index
    ''' back to lbPlaylists_PreviousIndex, here or in other handlers, re-enters without effect.
    ''' </summary>
    Private Sub lbPlaylists_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbPlaylists.SelectedIndexChanged
        If lbPlaylists.SelectedIndex > -1 AndAlso lbPlaylists.SelectedIndex <> lbPlaylists_PreviousIndex Then
            ' Unsaved edits belong to the previously shown playlist, so they are validated and
            ' saved under lbPlaylists_PreviousIndex before switching.
            If PlaylistChanged Then
                If Playlists1.ValidateStartTimes(DateSerial(DatePicker.Value.Year, DatePicker.Value.Month, DatePicker.Value.Day).AddHours(TimePicker.Value.Hour).AddMinutes(TimePicker.Value.Minute), chkAutoPlay.Checked, lbPlaylists_PreviousIndex) = False Then
                    'undoes the above action on the custom playlist list box
                    PlaylistChanged = False
                    lbPlaylists.SelectedIndex = lbPlaylists_PreviousIndex
                    Exit Sub
                End If
                ' If the password check fails, the edits are not saved, but the switch still goes
                ' ahead.
                If Playlists1.CheckPassword(lbPlaylists_PreviousIndex, AdminPW) Then
                    'this will prompt for a password if one is required (for
                    '   updating an existing playlist)
                    Cursor.Current = Cursors.WaitCursor
                    Playlists1.UpdatePlaylists(lbPlaylists_PreviousIndex)
                End If
            End If
            Cursor.Current = Cursors.WaitCursor
            ' Loads the newly selected playlist, then records it as the one being edited and
            ' clears the change flag.
            Playlists1.PositionChanged(lbPlaylists.SelectedIndex)
            TotalDuration()
            lbPlaylists_PreviousIndex = lbPlaylists.SelectedIndex
            PlaylistChanged = False
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub chkAutoPlay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoPlay.CheckedChanged
        ' The date and time pickers are usable only with auto-play ticked, since only then does
        ' the start time apply.
        If chkAutoPlay.Checked Then
            'play on specific datetime selected, so it doesn't start now
            DatePicker.Enabled = True
            TimePicker.Enabled = True
        Else
            DatePicker.Enabled = False
            TimePicker.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Ends editing: pending changes either add a new playlist or update the existing one. It then
    ''' restores the immediate-mode controls, discards Playlists1 and reloads the next auto-play
    ''' playlist.
    ''' </summary>
    Private Sub btnFinished_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinished.Click
        Dim Response As MsgBoxResult
        'For PlaylistMode
        If PlaylistChanged Then
            'Append a new playlist or amend an existing one
            'If playlist start time is in the past, bring up warning and quit if cancelled
            ' A new playlist has no row yet, so no row is skipped in the clash check.
            If Playlists1.ValidateStartTimes(DateSerial(DatePicker.Value.Year, DatePicker.Value.Month, DatePicker.Value.Day).AddHours(TimePicker.Value.Hour).AddMinutes(TimePicker.Value.Minute), chkAutoPlay.Checked, IIf(AddingPlaylistRow, -1, lbPlaylists_PreviousIndex)) = False Then
                Exit Sub
            End If
            If AddingPlaylistRow Then
                'check for playlist name
                If editPlaylistName.Text = "" Then
                    ' With a blank name, OK returns to the editor to type one, while Cancel leaves
                    ' editing without adding the playlist.
                    Response = MsgBox("Please enter a name for the playlist.", MsgBoxStyle.OkCancel + _
                      MsgBoxStyle.Critical)
                    If Response = MsgBoxResult.Ok Then
                        Exit Sub
                    End If
                End If
                ' Response is assigned only when the name was blank; with a name it keeps its
                ' default value, which is not Cancel, so the row is added.
                If Response <> MsgBoxResult.Cancel Then
                    'insert a new playlist
                    Playlists1.AddRow()
                End If
                'Clear name, just for tidiness
                editPlaylistName.Text = ""

            Else
                ' The password is checked for the playlist that was loaded, and the update is
                ' written to the selected index.
                If Playlists1.CheckPassword(lbPlaylists_PreviousIndex, AdminPW) Then
                    'Want to update existing playlist instead of adding new one

                    'this will prompt for a password if one is required
                    '(for updating an existing playlist)
                    If lbPlaylists.SelectedIndex > -1 Then
                        Cursor.Current = Cursors.WaitCursor
                        Playlists1.UpdatePlaylists(lbPlaylists.SelectedIndex)
                    End If
                End If
            End If
        End If


        ' Control visibility mirrors EditCustomPlaylist in reverse.
        Cursor.Current = Cursors.WaitCursor
        'Show immediate mode controls
        RadioButton1.Visible = True : RadioButton2.Visible = True : RadioButton3.Visible = True : RadioButton4.Visible = True
        LVImmediatePlaylist.Visible = True : GroupBox1.Visible = True : Label6.Visible = True

        'Turn off custom playlist controls
        lvCustomPlaylist.Visible = False : Label7.Visible = False : Label8.Visible = False
        Label9.Visible = False : Label10.Visible = False
        lbPlaylists.Visible = False : DatePicker.Visible = False : TimePicker.Visible = False
        editDescription.Visible = False : btnNewPlaylist.Visible = False : btnBrowse.Visible = False
        btnFinished.Visible = False : btnRemovePlaylist.Visible = False : chkAutoPlay.Visible = False : chkShuffle.Visible = False
        editPlaylistName.Visible = False : lblTrackCount.Visible = False : lblTotalTime.Visible = False
        btnAddToPlaylist.Visible = False : btnRemoveFromPlaylist.Visible = False
        ' The password text is cleared so it does not carry into the next editing session.
        lblPassword.Visible = False : editPassword.Visible = False : editPassword.Text = ""
        Label12.Visible = False
        lblTracksSelected.Visible = False

        ' Width and single selection return to immediate-mode settings, and the selection left
        ' over from multi-select is dropped.
        lvMainList.Width = 520
        lvMainList.MultiSelect = False
        lvMainList.SelectedItems.Clear()
        EditPlaylistsToolStripMenuItem.Enabled = True
        btnPlay.Visible = True : btnBreak.Visible = True
        toolTip1.SetToolTip(lvMainList, "Double click on a track (or press Enter)" & vbCr _
         & "to place it in the Playing Next list")


        ' FinishUp runs before the reference is released, and all editing flags are cleared.
        ' MyControlArray.RemoveButtons was called on entry, and PopulateButtons is called here on
        ' exit.
        Playlists1.FinishUp()
        Playlists1 = Nothing
        AddingPlaylistRow = False
        PlaylistChanged = False
        MakePlaylistMode = False
        PopulateButtons()


        Cursor.Current = Cursors.Default

        'Reload the next auto-play playlist from the saved playlists
        GetNextPlaylist()
    End Sub

    ''' <summary>
    ''' Refills the main list with every track, relabels the view as "All Music" and hides its own
    ''' button. When AutoMode is on, it restarts the auto DJ through AutoDJInitialise.
    ''' </summary>
    Private Sub btnAllMusic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAllMusic.Click

        lvMainList.Items.Clear()
        AddToListView(True, True) 'show artist & title, don't play
        lblPlaylistName.Text = "All Music"
        lblAutoDJ.Text = "Auto DJ Now Playing"
        ' Banner is resized only when one exists, taking the label's width converted to Short.
        If Not Me.Banner Is Nothing Then Banner.Width = CShort(lblAutoDJ.Width)
        btnAllMusic.Visible = False
        If AutoMode Then
            AutoDJInitialise(True, False)
        End If

    End Sub

    ''' <summary>
    ''' After confirmation and a password check for the selected playlist, it removes that playlist,
    ''' rebuilds the dataset and loads the first playlist in its place.
    ''' </summary>
    Private Sub btnRemovePlaylist_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemovePlaylist.Click
        Dim Response As MsgBoxResult

        Response = MsgBox("Remove Playlist: " & lbPlaylists.SelectedItem & "?", _
                 MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Remove Playlist")
        ' vbNo has the same value as MsgBoxResult.No.
        If Response = vbNo Then Exit Sub


        If Playlists1.CheckPassword(lbPlaylists.SelectedIndex, AdminPW) Then
            Cursor.Current = Cursors.WaitCursor

            'remove the current playlist
            Playlists1.RemovePlaylist(lbPlaylists.SelectedIndex)
            Playlists1.BuildDataset()

            ' The previous index is set to 0 before selecting row 0, so the selection handler sees
            ' no switch; PlaylistChanged is cleared so nothing is saved for the removed playlist.
            lbPlaylists_PreviousIndex = 0
            PlaylistChanged = False
            Playlists1.PositionChanged(0)
            TotalDuration()
            Playlists1.UpdatePickList()
            ' Removing the only playlist can leave the picker empty, so row 0 is selected only
            ' when rows remain.
            If lbPlaylists.Items.Count > 0 Then lbPlaylists.SelectedIndex = 0
            lbPlaylists.Refresh()
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub DatePicker_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatePicker.TextChanged
        ' Each editor field marks the playlist as changed, and btnNewPlaylist, the picker and
        ' btnFinished check the flag. The check boxes use Click rather than CheckedChanged, so
        ' setting Checked in code does not set the flag.
        PlaylistChanged = True
    End Sub

    Private Sub TimePicker_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimePicker.TextChanged
        PlaylistChanged = True
    End Sub

    Private Sub editDescription_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles editDescription.TextChanged
        PlaylistChanged = True
    End Sub

    Private Sub chkAutoPlay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoPlay.Click
        PlaylistChanged = True
    End Sub

    Private Sub chkShuffle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShuffle.Click
        PlaylistChanged = True
    End Sub

    Private Sub editPlaylistName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles editPlaylistName.TextChanged
        PlaylistChanged = True
    End Sub

#End Region

    ''' <summary>
    ''' Applies the same marker guard as the immediate playlist.
    ''' </summary>
    Private Sub lvCustomPlaylist_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lvCustomPlaylist.ItemDrag
        ' don't allow the "Drop track here..." marker to be dragged
        If lvCustomPlaylist.SelectedIndices(0) <> (lvCustomPlaylist.Items.Count - 1) Then
            Me.DoDragDrop(e.Item, DragDropEffects.Copy)
        End If
    End Sub

    Private Sub lvCustomPlaylist_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvCustomPlaylist.MouseDown
        ' Naming this list as the source makes a drop back into it a move.
        DragSource = "lvCustomPlaylist"
    End Sub

    Private Sub lvCustomPlaylist_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvCustomPlaylist.DragEnter

        ' List items are accepted as Copy and files dragged from Windows Explorer as Link;
        ' anything else is refused.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem", False) Then
            e.Effect = DragDropEffects.Copy
        ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            'A file from windows explorer
            e.Effect = DragDropEffects.Link
        Else
            e.Effect = DragDropEffects.None
        End If

        'kill multiselect as it prevents tracks from being added to an empty playlist
        lvCustomPlaylist.MultiSelect = False
    End Sub

    ''' <summary>
    ''' Handles three kinds of drop: tracks from the main list go to AddToPlaylist at the target
    ''' row, rows from this list are moved by inserting a clone and removing the original, and
    ''' dropped files go to FindFilesForPlaylist. MultiSelect is then turned back on.
    ''' </summary>
    Private Sub lvCustomPlaylist_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvCustomPlaylist.DragDrop
        Dim x As Integer, y As Integer
        Dim liObject As ListViewItem
        'Unpack the ListView control from sender

        Dim lv As ListView = CType(sender, ListView)

        Dim p As Point
        p = lv.PointToClient(New Point(e.X, e.Y))
        x = p.X
        p = lv.PointToClient(New Point(e.X, e.Y))
        y = p.Y

        'Check and see if the DataObject contains ListViewItem data

        If (e.Data.GetDataPresent("System.Windows.Forms.ListViewItem", False)) Then

            'Get the item that is being moved
            Dim lvItem As ListViewItem = CType(e.Data.GetData("System.Windows.Forms.ListViewItem"), ListViewItem)


            'Get the item that is currently under the mouse pointer
            If CType(sender, System.Windows.Forms.ListView).GetItemAt(x, y) Is Nothing Then
                liObject = CType(sender, System.Windows.Forms.ListView).Items(lvCustomPlaylist.Items.Count - 1)
            Else
                liObject = CType(sender, System.Windows.Forms.ListView).GetItemAt(x, y)
            End If
            ' Passes the index of the target row where btnAddToPlaylist passes -1.
            If DragSource = "lvMainList" Then
                AddToPlaylist(liObject.Index)
            Else
                'Insert the item in the specified location
                Dim Dropped As ListViewItem = lv.Items.Insert(liObject.Index, lvItem.Clone)

                'Finally remove the item from the ListView (done so that a move can be simulated)
                lvItem.Remove()

                'Highlight the track above "[Drop Track Here...]", so that a track dragged to "[Drop Track Here...]"
                'will be placed before it, not after
                Dropped.Selected = True
                lvCustomPlaylist.Refresh()
            End If
        End If

        ' Checked separately from the list-item case, and the payload is read as an array of paths
        ' in the "FileDrop" format.
        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            'A file from windows explorer
            Dim strFilePath() As String = CType(e.Data.GetData("FileDrop", False), String())
            FindFilesForPlaylist(strFilePath)
        End If

        ' Restored after DragEnter and DragOver turned it off to show a single target row.
        lvCustomPlaylist.MultiSelect = True


    End Sub


    ''' <summary>
    ''' Same target rule as the drop handler; with MultiSelect off, selecting the target row clears
    ''' any other selection.
    ''' </summary>
    Private Sub lvCustomPlaylist_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvCustomPlaylist.DragOver

        Dim x As Integer, y As Integer
        Dim liObject As ListViewItem

        Dim lv As ListView = CType(sender, ListView)
        Dim p As Point
        p = lv.PointToClient(New Point(e.X, e.Y))
        x = p.X
        p = lv.PointToClient(New Point(e.X, e.Y))
        y = p.Y

        If CType(sender, System.Windows.Forms.ListView).GetItemAt(x, y) Is Nothing Then
            liObject = CType(sender, System.Windows.Forms.ListView).Items(lvCustomPlaylist.Items.Count - 1)
        Else
            liObject = CType(sender, System.Windows.Forms.ListView).GetItemAt(x, y)
        End If
        lvCustomPlaylist.MultiSelect = False
        lvCustomPlaylist.Items(liObject.Index).Selected = True
        lvCustomPlaylist.Select()

    End Sub

    Private Sub lvCustomPlaylist_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvCustomPlaylist.DragLeave

        ' When a drag leaves without dropping, DragDrop never runs, so MultiSelect is restored
        ' here.
        lvCustomPlaylist.MultiSelect = True

    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        ' The chosen folder goes in a one-element array, the same shape as a file drop, so both
        ' paths use FindFilesForPlaylist.
        Dim str(0) As String

        Dim folderBrowserDialog As FolderBrowserDialog
        folderBrowserDialog = New FolderBrowserDialog
        With folderBrowserDialog
            .ShowNewFolderButton = False
            .Description = "Start search for MP3 files here... " & vbCr _
             & "Hint: Files may also be dragged and dropped into the playlist."
            ' Cancelling the dialog does nothing.
            If (.ShowDialog() = DialogResult.OK) Then
                str(0) = .SelectedPath
                FindFilesForPlaylist(str)
            End If
        End With
    End Sub

End Class
