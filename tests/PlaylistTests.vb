' Playlists: the editor, display, schedule and scheduled start, through the real main window.
Public Class PlaylistTests

    ' Three library tracks, files made on disk; returns their paths.
    Private Function Library() As String()
        ' Files are made and returned in the order Cherry, Apple, Banana, so files(0) is Cherry,
        ' files(1) Apple and files(2) Banana.
        Dim folder = NewFolder("lib")
        Dim files = {"Cherry", "Apple", "Banana"}.Select(Function(t) MakeMp3(Path.Combine(folder, t & ".mp3"), 1, t)).ToArray
        For Each f In files
            ' The title is the file name without its extension; every track is stored as 75
            ' seconds, and this stored time, not the 1-second length on disk, is what playlist
            ' durations add up.
            Sql("radiomachine", "INSERT INTO Tracks (Name, Artist, Time, FileName) VALUES (?, 'A', 75, ?)", Path.GetFileNameWithoutExtension(f), f)
        Next
        Return files
    End Function

    ' A drag (tracks, or files from a file manager) over the playlist being edited, dropped on a row.
    Private Sub DragTo(ByVal main As frmMain, ByVal data As DataObject, ByVal row As Integer)
        ' Items(row) throws if the row is not there; even a new playlist has a row 0, the
        ' [DropTarget] row that Titles leaves out.
        Dim bounds = main.lvCustomPlaylist.Items(row).Bounds
        ' The point 2 pixels inside the row's corner is turned into screen coordinates, which
        ' DragEventArgs expects.
        Dim p = main.lvCustomPlaylist.PointToScreen(New Drawing.Point(bounds.X + 2, bounds.Y + 2))
        ' The form's handlers are raised by name in the order a real drag calls them, with the
        ' list as sender and a fresh event-args object each time.
        For Each handler In {"lvCustomPlaylist_DragEnter", "lvCustomPlaylist_DragOver", "lvCustomPlaylist_DragDrop"}
            ' Copy and Link are allowed, as a file manager offers, and Copy is the chosen effect.
            Raise(main, handler, main.lvCustomPlaylist, New DragEventArgs(data, 0, p.X, p.Y, DragDropEffects.Copy Or DragDropEffects.Link, DragDropEffects.Copy))
        Next
    End Sub

    Private Sub SelectOnly(ByVal main As frmMain, ParamArray titles() As String)
        For Each item As ListViewItem In main.lvMainList.Items
            ' Every row is set, so rows not named lose any earlier selection, and every row
            ' sharing a named title is selected.
            item.Selected = titles.Contains(item.Text)
        Next
    End Sub

    Private Function Titles(ByVal list As ListView) As String()
        ' The seventh column marks the [DropTarget] row, so every row of any list passed in needs
        ' at least seven columns.
        Return list.Items.Cast(Of ListViewItem).Where(Function(i) i.SubItems(6).Text <> "[DropTarget]").Select(Function(i) i.Text).ToArray
    End Function

    Private Function Db(ByVal query As String) As String
        ' Several rows come back joined by commas, and no rows give an empty string.
        Return String.Join(",", Sql("radiomachine", query))
    End Function

    ' A stored playlist with its tracks in this order.
    Private Sub AddPlaylist(ByVal number As Integer, ByVal name As String, ByVal autoPlay As Boolean, ByVal start As Date, ByVal shuffle As Boolean, ByVal password As String, ParamArray files() As String)
        ' Values follow the table's column order: number, name, description, auto-play, start,
        ' duration, shuffle and password; the duration is 75 seconds per file, matching Library.
        Sql("radiomachine", "INSERT INTO playlists VALUES (?, ?, ?, ?, ?, ?, ?, ?)", number, name, name & " desc", autoPlay, start, 75 * files.Length, shuffle, password)
        For Each f In files
            ' One link row per file, inserted in the order given.
            Sql("radiomachine", "INSERT INTO tracks_playlists (Tracks, Playlists) VALUES (?, ?)", f, number)
        Next
    End Sub

    ' A file known only to playlist 1 (tracks_1), not to the library.
    Private Function PlaylistOnlyTrack() As String
        Dim f = MakeMp3(Path.Combine(NewFolder("extra"), "Zed.mp3"), 1, "Zed")
        ' The row carries playlist 1, so only the playlist with that number knows Zed.
        Sql("radiomachine", "INSERT INTO tracks_1 (Name, Artist, Time, FileName, playlist) VALUES ('Zed', 'Z', 75, ?, 1)", f)
        Return f
    End Function

    <Fact>
    Public Sub EditNewPlaylistAddTracksFinishSaves()
        Run(Sub()
                Dim files = Library()
                Dim main = MainWindow()
                ' Edit mode shows the playlist fields and hides the player's Play button.
                main.EditPlaylistsToolStripMenuItem.PerformClick()
                Assert.True(main.editPlaylistName.Visible)
                Assert.False(main.btnPlay.Visible)
                main.editPlaylistName.Text = "Rock"
                main.editDescription.Text = "Loud"
                ' Add by button and double-click; Enter and the context menu meet duplicates; drag onto the first row.
                SelectOnly(main, "Apple") : main.btnAddToPlaylist.PerformClick()
                ' In edit mode a double-click adds the track to the playlist instead of queueing
                ' it.
                SelectOnly(main, "Banana") : Raise(main.lvMainList, "OnDoubleClick", EventArgs.Empty)
                SelectOnly(main, "Apple") : Raise(main.lvMainList, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                SelectOnly(main, "Banana") : main.ToolStripMenuItem2.PerformClick()
                ' Apple and Banana are already in the playlist, so Enter and the menu each bring
                ' up one confirmation form and add nothing more.
                Assert.Equal({"frmConfirmation", "frmConfirmation"}, Seen)
                SelectOnly(main, "Cherry")
                ' The mouse press comes before the drag, as in a real drag from the main list.
                Raise(main.lvMainList, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                ' Cherry dropped on row 0 goes in above Apple.
                DragTo(main, New DataObject(main.lvMainList.SelectedItems(0)), 0)
                Assert.Equal({"Cherry", "Apple", "Banana"}, Titles(main.lvCustomPlaylist))
                Assert.Equal("3 Tracks", main.lblTrackCount.Text)
                ' Three tracks of 75 seconds make 225 seconds, shown as 0:03:45.
                Assert.Equal("Duration 0:03:45", main.lblTotalTime.Text)
                ' Finished saves the playlist and leaves edit mode.
                main.btnFinished.PerformClick()
                Assert.True(main.btnPlay.Visible)
                Assert.Equal("Rock", Db("SELECT playlist_name FROM playlists WHERE duration = 225 AND playlist_description = 'Loud'"))
                ' The stored order Cherry, Apple, Banana is the order files holds, saved under
                ' playlist number 1.
                Assert.Equal(String.Join(",", files), Db("SELECT Tracks FROM tracks_playlists WHERE Playlists = 1 AND Tracks <> '[DropTarget]' ORDER BY [index]"))
                main.EditPlaylistsToolStripMenuItem.PerformClick()
                ' Reopening the editor lists the saved playlist and loads its tracks in their
                ' saved order.
                Assert.Equal({"Rock"}, main.lbPlaylists.Items.Cast(Of String).ToArray)
                Assert.Equal({"Cherry", "Apple", "Banana"}, Titles(main.lvCustomPlaylist))
            End Sub)
    End Sub

    <Fact>
    Public Sub DisplayCustomPlaylistThenAllMusic()
        Run(Sub()
                Dim files = Library()
                Dim zed = PlaylistOnlyTrack()
                ' Mix holds the playlist-only Zed and then Cherry; Sorted has the shuffle flag set
                ' and stores Cherry, Banana, Apple.
                AddPlaylist(1, "Mix", False, Now.AddDays(3), False, "", zed, files(0))
                AddPlaylist(2, "Sorted", False, Now.AddDays(4), True, "", files(0), files(2), files(1))
                Dim main = MainWindow()
                Dim offered As String() = Nothing
                ' The queued handler acts on the next dialog: it keeps the offered names, picks
                ' the second and presses Display Playlist.
                Answers.Enqueue(Sub(f)
                                    Dim list = AllControls(f).OfType(Of ListBox).First
                                    offered = list.Items.Cast(Of String).ToArray
                                    list.SelectedIndex = 1
                                    Click(f, "Display Playlist")
                                End Sub)
                main.CustomPlaylistToolStripMenuItem.PerformClick()
                Assert.Equal({"Mix", "Sorted"}, offered)
                Assert.Equal("Custom Playlist: Sorted", main.lblPlaylistName.Text)
                ' Sorted's tracks are expected in title order, not in the stored Cherry, Banana,
                ' Apple.
                Assert.Equal({"Apple", "Banana", "Cherry"}, Titles(main.lvMainList))
                main.AllMusicToolStripMenuItem.PerformClick()
                Assert.Equal("All Music", main.lblPlaylistName.Text)
                ' All Music holds the three library tracks, since Zed is in no library list.
                Assert.Equal(3, main.lvMainList.Items.Count)
                Answers.Enqueue(Sub(f)
                                    AllControls(f).OfType(Of ListBox).First.SelectedIndex = 0
                                    Click(f, "Display Playlist")
                                End Sub)
                main.CustomPlaylistToolStripMenuItem.PerformClick()
                ' Mix keeps its stored order, Zed before Cherry.
                Assert.Equal({"Zed", "Cherry"}, Titles(main.lvMainList))
                ' Auto DJ plays from the shown playlist, in its order: Zed is in no library list.
                main.btnAutoDJ.PerformClick()
                ' The cued title and the queue are read together with blanks dropped, so the first
                ' two tracks Auto DJ takes are checked wherever they sit.
                Assert.Equal({"Zed", "Cherry"}, {main.lblTitle.Text}.Concat(Titles(main.LVImmediatePlaylist)).Where(Function(t) t <> "").Take(2).ToArray)
                ' The second click turns Auto DJ off before the switch back to the library.
                main.btnAutoDJ.PerformClick()
                main.btnAllMusic.PerformClick()
                ' The titles are sorted before comparing, so the check does not depend on the
                ' list's order.
                Assert.Equal({"Apple", "Banana", "Cherry"}, Titles(main.lvMainList).OrderBy(Function(t) t).ToArray)
            End Sub)
    End Sub

    <Fact>
    Public Sub ScheduleTreeDisplaysAndEdits()
        Run(Sub()
                Dim files = Library()
                ' day1 is two days ahead at 20:00 and day2 three days ahead at 09:00.
                Dim day1 = Today.AddDays(2).AddHours(20), day2 = Today.AddDays(3).AddHours(9)
                AddPlaylist(1, "Late", True, day1, False, "", files(1), files(0))
                AddPlaylist(2, "Early", True, day2, False, "", files(2))
                ' Manual is not auto-play, so it is expected to be left out of the schedule tree.
                AddPlaylist(3, "Manual", False, day1.AddHours(1), False, "", files(0))
                Dim main = MainWindow()
                Dim tree As String() = Nothing
                ' pick queues a handler for the schedule dialog that records each day node with
                ' its children, selects the first entry under the given day and presses OK, then
                ' queues the answer for the choice dialog that follows.
                Dim pick = Sub(day As Integer, choice As String)
                               Answers.Enqueue(Sub(f)
                                                   Dim view = AllControls(f).OfType(Of TreeView).First
                                                   tree = view.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text & ">" & String.Join("|", n.Nodes.Cast(Of TreeNode).Select(Function(c) c.Text))).ToArray
                                                   view.SelectedNode = view.Nodes(day).Nodes(0)
                                                   Click(f, "OK")
                                               End Sub)
                               Answer(choice)
                           End Sub
                pick(0, "Display Playlist")
                main.PlaylistScheduleToolStripMenuItem.PerformClick()
                ' Each day node is the long date; each entry is the short time, three spaces, the
                ' name, six spaces and the description.
                Assert.Equal({day1.ToLongDateString & ">" & day1.ToShortTimeString & "   Late      Late desc", day2.ToLongDateString & ">" & day2.ToShortTimeString & "   Early      Early desc"}, tree)
                ' Late is shown in its stored order, Apple then Cherry.
                Assert.Equal({"Apple", "Cherry"}, Titles(main.lvMainList))
                Assert.Equal("Custom Playlist: Late", main.lblPlaylistName.Text)
                pick(1, "Open Playlist For Editing")
                main.PlaylistScheduleToolStripMenuItem.PerformClick()
                Assert.True(main.lvCustomPlaylist.Visible)
                ' Opening for editing selects Early in the playlist list and loads its single
                ' track.
                Assert.Equal("Early", main.lbPlaylists.SelectedItem)
                Assert.Equal({"Banana"}, Titles(main.lvCustomPlaylist))
            End Sub)
    End Sub

    <Fact>
    Public Sub ScheduledPlaylistStartsAndMovesAWeekOn()
        Run(Sub()
                Dim files = Library()
                Dim zed = PlaylistOnlyTrack()
                ' past is five days ago at 07:30.
                Dim past = Today.AddDays(-5).AddHours(7).AddMinutes(30)
                ' due lies three seconds ahead, so it falls due during the wait below.
                Dim due = Now.AddSeconds(3)
                AddPlaylist(1, "Due", True, due, False, "", zed, files(0), files(1), files(2))
                AddPlaylist(2, "Old", True, past, True, "", files(0))
                Dim main = MainWindow()
                ' Opening the window moves a past auto-play start a week on: five days ago plus
                ' seven is two days ahead.
                Assert.Equal(past.AddDays(7), CDate(Sql("radiomachine", "SELECT start_time FROM playlists WHERE playlist_number = 2")(0)))
                main.btnAutoDJ.PerformClick()
                Assert.True(WaitFor(Function() Now > due, 5000))
                ' The timer handler is raised by hand once due has passed, instead of waiting for
                ' the timer to tick.
                Raise(main, "timerAutoDJEvents_Elapsed", Nothing, Nothing)
                Assert.Equal("Playlist: Due Playing Now", main.lblPlaylistName.Text)
                ' The started playlist fills the main list in its stored order, Zed included.
                Assert.Equal({"Zed", "Cherry", "Apple", "Banana"}, Titles(main.lvMainList))
                Assert.Contains("Zed", {main.lblTitle.Text}.Concat(Titles(main.LVImmediatePlaylist)))
                ' Starting a scheduled playlist also moves its start time a week on.
                Assert.Equal(due.AddDays(7), CDate(Sql("radiomachine", "SELECT start_time FROM playlists WHERE playlist_number = 1")(0)))
            End Sub)
    End Sub

    <Fact>
    Public Sub DuplicatesAskSkipSkipAllOrStopAndTracksRemoveAndReorder()
        Run(Sub()
                Library()
                Dim main = MainWindow()
                main.EditPlaylistsToolStripMenuItem.PerformClick()
                SelectOnly(main, "Apple", "Banana") : main.btnAddToPlaylist.PerformClick()
                ' Two Skip answers are queued for the two duplicates the next add meets.
                Answer("Skip") : Answer("Skip")
                ' Apple and Banana are duplicates and are each skipped, while Cherry is new and is
                ' added.
                SelectOnly(main, "Apple", "Banana", "Cherry") : main.btnAddToPlaylist.PerformClick()
                Assert.Equal(2, Seen.Count)
                ' The titles are sorted before comparing, so the check holds wherever Cherry
                ' lands.
                Assert.Equal({"Apple", "Banana", "Cherry"}, Titles(main.lvCustomPlaylist).OrderBy(Function(t) t).ToArray)
                ' All three selected rows are duplicates now, and one Skip All covers them, so
                ' only one more dialog appears.
                Answer("Skip All")
                main.btnAddToPlaylist.PerformClick()
                Assert.Equal(3, Seen.Count)
                Assert.Equal("3 Tracks", main.lblTrackCount.Text)
                ' Remove Cherry (Delete key), then a Stop on the first duplicate adds nothing, Cherry neither.
                main.lvCustomPlaylist.SelectedItems.Clear()
                main.lvCustomPlaylist.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Cherry").Selected = True
                Raise(main.lvCustomPlaylist, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                Answer("Stop Adding")
                SelectOnly(main, "Apple", "Banana", "Cherry") : main.btnAddToPlaylist.PerformClick()
                Assert.Equal(4, Seen.Count)
                ' The Stop on Apple ends the whole add, leaving Apple and Banana.
                Assert.Equal("2 Tracks", main.lblTrackCount.Text)
                ' Reorder: drag the second track onto the first; then remove the new second by double-click.
                Dim second = main.lvCustomPlaylist.Items(1)
                Dim moved = second.Text
                second.Selected = True
                Raise(main.lvCustomPlaylist, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                DragTo(main, New DataObject(second), 0)
                ' The second row dropped on row 0 moves to the top.
                Assert.Equal(moved, Titles(main.lvCustomPlaylist)(0))
                DragTo(main, New DataObject(main.lvCustomPlaylist.Items(0)), 0)
                ' The top row dropped on itself stays where it is.
                Assert.Equal(moved, Titles(main.lvCustomPlaylist)(0))
                main.lvCustomPlaylist.SelectedItems.Clear()
                main.lvCustomPlaylist.Items(1).Selected = True
                Raise(main.lvCustomPlaylist, "OnDoubleClick", EventArgs.Empty)
                ' Double-clicking the second row removes it, and the count label switches to the
                ' singular.
                Assert.Equal({moved}, Titles(main.lvCustomPlaylist))
                Assert.Equal("1 Track", main.lblTrackCount.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub DroppedFolderAndFileAreReadAndStoredInTracks1()
        Run(Sub()
                Dim folder = NewFolder("drop")
                ' The subfolder and the text file show that folders are read through their
                ' subfolders and that the text file is left out.
                MakeMp3(Path.Combine(folder, "a.mp3"), 1, "Alpha")
                MakeMp3(Path.Combine(folder, "sub", "b.mp3"), 2, "Beta")
                File.WriteAllText(Path.Combine(folder, "notes.txt"), "x")
                Dim lone = MakeMp3(Path.Combine(NewFolder("one"), "c.mp3"), 1, "Gamma")
                Dim untagged = Path.Combine(NewFolder("plain"), "Temp") ' titled by its file name
                ' With no title tag, the row's title is expected to be the file's full path
                ' without its extension, as held in untagged.
                MakeMp3(untagged & ".mp3", 1, Nothing)
                Dim main = MainWindow()
                main.EditPlaylistsToolStripMenuItem.PerformClick()
                main.editPlaylistName.Text = "Dropped"
                DragTo(main, New DataObject(DataFormats.FileDrop, {folder, lone, untagged & ".mp3"}), 0)
                ' Ordinal sorting compares the titles whatever order the drop adds them in.
                Assert.Equal({untagged, "Alpha", "Beta", "Gamma"}, Titles(main.lvCustomPlaylist).OrderBy(Function(t) t, StringComparer.Ordinal).ToArray)
                ' Dropped files' lengths come from the files themselves: 1 + 2 + 1 + 1 = 5
                ' seconds.
                Assert.Equal("Duration 0:00:05", main.lblTotalTime.Text)
                ' The three tagged files are expected in tracks_1 under playlist 1 with the artist
                ' "Artist".
                Assert.Equal("Alpha,Beta,Gamma", Db("SELECT Name FROM tracks_1 WHERE playlist = 1 AND Artist = 'Artist' ORDER BY Name"))
                Answer("Skip All")
                ' Dropping the folder again meets only duplicates, and Skip All keeps tracks_1 at
                ' four rows, the untagged file included.
                DragTo(main, New DataObject(DataFormats.FileDrop, {folder}), 0)
                Assert.Equal("4", Db("SELECT COUNT(*) FROM tracks_1"))
                main.btnFinished.PerformClick()
                main.EditPlaylistsToolStripMenuItem.PerformClick()
                ' The dropped tracks come back after saving and reopening.
                Assert.Equal({untagged, "Alpha", "Beta", "Gamma"}, Titles(main.lvCustomPlaylist).OrderBy(Function(t) t, StringComparer.Ordinal).ToArray)
            End Sub)
    End Sub

    <Fact>
    Public Sub StartTimeRefusedWhenClashingOrPast()
        Run(Sub()
                Dim files = Library()
                ' other is three days ahead at 21:45.
                Dim other = Today.AddDays(3).AddHours(21).AddMinutes(45)
                AddPlaylist(1, "Other", True, other, False, "", files(0))
                Dim main = MainWindow()
                main.EditPlaylistsToolStripMenuItem.PerformClick()
                main.btnNewPlaylist.PerformClick()
                main.editPlaylistName.Text = "Clash"
                main.chkAutoPlay.Checked = True
                ' A week after other falls on the same weekday at the same time, which counts as a
                ' clash.
                main.DatePicker.Value = other.AddDays(7)
                main.TimePicker.Value = other
                main.btnFinished.PerformClick()
                Assert.StartsWith("The playlist start day and hour is the same as playlist: Other", Seen.Last)
                ' A refused start keeps the editor open.
                Assert.True(main.btnFinished.Visible)
                main.DatePicker.Value = Now
                main.TimePicker.Value = Now.AddMinutes(-2)
                main.btnFinished.PerformClick()
                Assert.StartsWith("The playlist start time is in the past.", Seen.Last)
                ' Neither refused attempt saved anything, so only Other is stored.
                Assert.Equal("1", Db("SELECT COUNT(*) FROM playlists"))
                ' One minute later on the same weekday is accepted, so a minute's difference
                ' avoids the clash.
                main.TimePicker.Value = other.AddMinutes(1)
                main.DatePicker.Value = other.AddDays(7)
                main.btnFinished.PerformClick()
                Assert.False(main.btnFinished.Visible)
                ' The stored start joins the date picker's date with the time picker's time.
                Assert.Equal(other.AddDays(7).AddMinutes(1), CDate(Sql("radiomachine", "SELECT start_time FROM playlists WHERE playlist_name = 'Clash'")(0)))
            End Sub)
    End Sub

    <Fact>
    Public Sub ProtectedPlaylistAsksForItsOrTheAdminPassword()
        Run(Sub()
                Dim files = Library()
                ' This admin password later opens the protected playlist as well.
                Sql("radiomachine", "UPDATE options SET value = 'admin' WHERE [option] = 'adminpw'")
                Dim own = MakeMp3(Path.Combine(NewFolder("own"), "own.mp3"), 1, "Own")
                Dim main = MainWindow()
                main.EditPlaylistsToolStripMenuItem.PerformClick()
                main.editPlaylistName.Text = "Locked"
                main.editPassword.Text = "pw"
                ' Leaving the password box asks for it again, and the queued typing confirms "pw".
                AnswerTyping("pw", "OK")
                Raise(main.editPassword, "OnLeave", EventArgs.Empty)
                Assert.Equal("frmConfirmPassword", Seen.Last)
                SelectOnly(main, "Apple") : main.btnAddToPlaylist.PerformClick()
                ' The dropped file goes into tracks_1, which the removal check below counts.
                DragTo(main, New DataObject(DataFormats.FileDrop, {own}), 0)
                main.btnFinished.PerformClick()
                ' The passwd column holds the password as typed.
                Assert.Equal("pw", Db("SELECT passwd FROM playlists"))
                ' A wrong password, then Cancel: nothing saved.
                main.EditPlaylistsToolStripMenuItem.PerformClick()
                main.editDescription.Text = "Changed"
                Dim check As Form = Nothing
                ' The first handler types a wrong password into the check dialog and keeps that
                ' form for the next handler.
                Answers.Enqueue(Sub(f)
                                    check = f
                                    AllControls(f).OfType(Of TextBox).First.Text = "wrong"
                                    Click(f, "OK")
                                End Sub)
                ' The second handler dismisses the error message, then cancels the check dialog
                ' that is still open.
                Answers.Enqueue(Sub(f)
                                    Click(f, "OK")
                                    Click(check, "Cancel")
                                End Sub)
                main.btnFinished.PerformClick()
                Assert.Contains("The Password is not correct.", Seen)
                Assert.NotEqual("Changed", Db("SELECT playlist_description FROM playlists"))
                main.EditPlaylistsToolStripMenuItem.PerformClick()
                main.editDescription.Text = "Changed"
                ' The admin password also opens the protected playlist, so the change is saved.
                AnswerTyping("admin", "OK")
                main.btnFinished.PerformClick()
                Assert.Equal("Changed", Db("SELECT playlist_description FROM playlists"))
                ' Remove asks, then takes the playlist's own password; its rows go too.
                main.EditPlaylistsToolStripMenuItem.PerformClick()
                ' Yes answers the removal question, and the typing answers the password check that
                ' follows.
                Answer("Yes") : AnswerTyping("pw", "OK")
                main.btnRemovePlaylist.PerformClick()
                Assert.Equal("frmCheckPassword", Seen.Last)
                ' The playlist, its link rows and its tracks_1 row all go, so the three counts add
                ' up to zero.
                Assert.Equal("0", Db("SELECT (SELECT COUNT(*) FROM playlists) + (SELECT COUNT(*) FROM tracks_playlists) + (SELECT COUNT(*) FROM tracks_1)"))
            End Sub)
    End Sub

    <Fact>
    Public Sub PickingAnotherPlaylistSavesTheChangedOne()
        Run(Sub()
                Dim files = Library()
                AddPlaylist(1, "First", False, Now.AddDays(1), False, "", files(0), files(1))
                AddPlaylist(2, "Second", False, Now.AddDays(2), False, "", files(2))
                Dim main = MainWindow()
                main.EditPlaylistsToolStripMenuItem.PerformClick()
                ' The first stored playlist is selected when the editor opens.
                Assert.Equal("First", main.lbPlaylists.SelectedItem)
                main.editDescription.Text = "Edited"
                SelectOnly(main, "Banana") : main.btnAddToPlaylist.PerformClick()
                ' Picking another playlist saves the changed one without Finished being pressed.
                main.lbPlaylists.SelectedIndex = 1
                Assert.Equal({"Banana"}, Titles(main.lvCustomPlaylist))
                Assert.Equal("Edited", Db("SELECT playlist_description FROM playlists WHERE playlist_number = 1"))
                ' Banana is added after Cherry and Apple, which is the order files holds.
                Assert.Equal(String.Join(",", files), Db("SELECT Tracks FROM tracks_playlists WHERE Playlists = 1 AND Tracks <> '[DropTarget]' ORDER BY [index]"))
            End Sub)
    End Sub

End Class
