' J10-J13 Playlists: the editor, display, schedule and scheduled start, through the real main window.
Public Class PlaylistTests

    ' Three library tracks, files made on disk; returns their paths.
    Private Function Library() As String()
        Dim folder = NewFolder("lib")
        Dim files = {"Cherry", "Apple", "Banana"}.Select(Function(t) MakeMp3(Path.Combine(folder, t & ".mp3"), 1, t)).ToArray
        For Each f In files
            Sql("radiomachine", "INSERT INTO Tracks (Name, Artist, Album, Genre, RecordYear, Time, FileName) VALUES (?, 'A', 'X', 'Rock', '1999', 75, ?)", Path.GetFileNameWithoutExtension(f), f)
        Next
        Return files
    End Function

    ' Calls a method (a control's protected OnXxx or a private handler of the main window) as a user action would raise it.
    Private Sub Raise(ByVal target As Object, ByVal method As String, ParamArray args() As Object)
        target.GetType.GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, args)
    End Sub

    ' A click that opens another dialog runs after the answering timer's tick, which does not tick inside itself.
    Private Sub ClickLater(ByVal f As Form, ByVal buttonText As String)
        f.BeginInvoke(New Action(Sub() Click(f, buttonText)))
    End Sub

    Private Sub SelectOnly(ByVal main As frmMain, ParamArray titles() As String)
        For Each item As ListViewItem In main.lvMainList.Items
            item.Selected = titles.Contains(item.Text)
        Next
    End Sub

    Private Function Titles(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Where(Function(i) i.SubItems(6).Text <> "[DropTarget]").Select(Function(i) i.Text).ToArray
    End Function

    ' A stored playlist with its tracks in this order.
    Private Sub AddPlaylist(ByVal number As Integer, ByVal name As String, ByVal autoPlay As Boolean, ByVal start As Date, ByVal shuffle As Boolean, ByVal password As String, ParamArray files() As String)
        Sql("radiomachine", "INSERT INTO playlists VALUES (?, ?, ?, ?, ?, ?, ?, ?)", number, name, name & " desc", autoPlay, start, 75 * files.Length, shuffle, password)
        For Each f In files
            Sql("radiomachine", "INSERT INTO tracks_playlists (Tracks, Playlists) VALUES (?, ?)", f, number)
        Next
    End Sub

    ' A file known only to playlist 1 (tracks_1), not to the library.
    Private Function PlaylistOnlyTrack() As String
        Dim f = MakeMp3(Path.Combine(NewFolder("extra"), "Zed.mp3"), 1, "Zed")
        Sql("radiomachine", "INSERT INTO tracks_1 (Name, Artist, Time, FileName, playlist) VALUES ('Zed', 'Z', 75, ?, 1)", f)
        Return f
    End Function

    Private Function Stored(ByVal sqlText As String, ParamArray values() As Object) As String
        Return String.Join(",", Sql("radiomachine", sqlText, values).Select(Function(v) CStr(v)))
    End Function

    <Fact>
    Public Sub EditNewPlaylistAddTracksFinishSaves()
        Run(Sub()
                Dim files = Library()
                Dim main = MainWindow()
                main.EditPlaylistsToolStripMenuItem.PerformClick()
                Assert.True(main.editPlaylistName.Visible)
                Assert.False(main.btnPlay.Visible)
                main.editPlaylistName.Text = "Rock"
                main.editDescription.Text = "Loud"
                ' Add by button, double-click, Enter, context menu, then drag onto the first row.
                SelectOnly(main, "Apple") : main.btnAddToPlaylist.PerformClick()
                SelectOnly(main, "Banana") : Raise(main.lvMainList, "OnDoubleClick", EventArgs.Empty)
                SelectOnly(main, "Apple") : Raise(main.lvMainList, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                Assert.Equal("frmConfirmation", Seen.Last)
                SelectOnly(main, "Cherry")
                Raise(main.lvMainList, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                Dim p = main.lvCustomPlaylist.PointToScreen(New Drawing.Point(main.lvCustomPlaylist.Items(0).Bounds.X + 2, main.lvCustomPlaylist.Items(0).Bounds.Y + 2))
                Raise(main, "lvCustomPlaylist_DragDrop", main.lvCustomPlaylist, New DragEventArgs(New DataObject(main.lvMainList.SelectedItems(0)), 0, p.X, p.Y, DragDropEffects.Copy, DragDropEffects.Copy))
                Assert.Equal({"Cherry", "Apple", "Banana"}, Titles(main.lvCustomPlaylist))
                Assert.Equal("3 Tracks", main.lblTrackCount.Text)
                Assert.Equal("Duration 0:03:45", main.lblTotalTime.Text)
                main.btnFinished.PerformClick()
                Assert.True(main.btnPlay.Visible)
                Assert.Equal(New Object() {"Rock"}, Sql("radiomachine", "SELECT playlist_name FROM playlists WHERE duration = 225 AND playlist_description = 'Loud'").ToArray)
                Assert.Equal({files(0), files(1), files(2)}, Sql("radiomachine", "SELECT Tracks FROM tracks_playlists WHERE Playlists = 1 AND Tracks <> '[DropTarget]' ORDER BY [index]").Cast(Of String).ToArray)
                main.EditPlaylistsToolStripMenuItem.PerformClick()
                Assert.Equal({"Rock"}, main.lbPlaylists.Items.Cast(Of String).ToArray)
                Assert.Equal({"Cherry", "Apple", "Banana"}, Titles(main.lvCustomPlaylist))
            End Sub)
    End Sub

    <Fact>
    Public Sub DisplayCustomPlaylistThenAllMusic()
        Run(Sub()
                Dim files = Library()
                Dim zed = PlaylistOnlyTrack()
                AddPlaylist(1, "Mix", False, Now.AddDays(3), False, "", zed, files(0))
                AddPlaylist(2, "Sorted", False, Now.AddDays(4), True, "", files(0), files(2), files(1))
                Dim main = MainWindow()
                Dim offered As String() = Nothing
                Answers.Enqueue(Sub(f)
                                    Dim list = AllControls(f).OfType(Of ListBox).First
                                    offered = list.Items.Cast(Of String).ToArray
                                    list.SelectedIndex = 1
                                    Click(f, "Display Playlist")
                                End Sub)
                main.CustomPlaylistToolStripMenuItem.PerformClick()
                Assert.Equal({"Mix", "Sorted"}, offered)
                Assert.Equal("Custom Playlist: Sorted", main.lblPlaylistName.Text)
                Assert.Equal({"Apple", "Banana", "Cherry"}, Titles(main.lvMainList))
                main.AllMusicToolStripMenuItem.PerformClick()
                Assert.Equal("All Music", main.lblPlaylistName.Text)
                Assert.Equal(3, main.lvMainList.Items.Count)
                Answers.Enqueue(Sub(f)
                                    AllControls(f).OfType(Of ListBox).First.SelectedIndex = 0
                                    Click(f, "Display Playlist")
                                End Sub)
                main.CustomPlaylistToolStripMenuItem.PerformClick()
                Assert.Equal({"Zed", "Cherry"}, Titles(main.lvMainList))
                ' Auto DJ plays from the shown playlist, in its order: Zed is in no library list.
                main.btnAutoDJ.PerformClick()
                Assert.Equal({"Zed", "Cherry"}, {main.lblTitle.Text}.Concat(Titles(main.LVImmediatePlaylist)).Where(Function(t) t <> "").Take(2).ToArray)
                main.btnAutoDJ.PerformClick()
                main.btnAllMusic.PerformClick()
                Assert.Equal({"Apple", "Banana", "Cherry"}, Titles(main.lvMainList).OrderBy(Function(t) t).ToArray)
            End Sub)
    End Sub

    <Fact>
    Public Sub ScheduleTreeDisplaysAndEdits()
        Run(Sub()
                Dim files = Library()
                Dim day1 = Today.AddDays(2).AddHours(20), day2 = Today.AddDays(3).AddHours(9)
                AddPlaylist(1, "Late", True, day1, False, "", files(1), files(0))
                AddPlaylist(2, "Early", True, day2, False, "", files(2))
                AddPlaylist(3, "Manual", False, day1.AddHours(1), False, "", files(0))
                Dim main = MainWindow()
                Dim tree As String() = Nothing
                Answers.Enqueue(Sub(f)
                                    Dim view = AllControls(f).OfType(Of TreeView).First
                                    tree = view.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text & ">" & String.Join("|", n.Nodes.Cast(Of TreeNode).Select(Function(c) c.Text))).ToArray
                                    view.SelectedNode = view.Nodes(0).Nodes(0)
                                    ClickLater(f, "OK")
                                End Sub)
                Answer("Display Playlist")
                main.PlaylistScheduleToolStripMenuItem.PerformClick()
                Assert.Equal({day1.ToLongDateString & ">" & day1.ToShortTimeString & "   Late      Late desc", day2.ToLongDateString & ">" & day2.ToShortTimeString & "   Early      Early desc"}, tree)
                Assert.Equal({"Apple", "Cherry"}, Titles(main.lvMainList))
                Assert.Equal("Custom Playlist: Late", main.lblPlaylistName.Text)
                Answers.Enqueue(Sub(f)
                                    Dim view = AllControls(f).OfType(Of TreeView).First
                                    view.SelectedNode = view.Nodes(1).Nodes(0)
                                    ClickLater(f, "OK")
                                End Sub)
                Answer("Open Playlist For Editing")
                main.PlaylistScheduleToolStripMenuItem.PerformClick()
                Assert.True(main.lvCustomPlaylist.Visible)
                Assert.Equal("Early", main.lbPlaylists.SelectedItem)
                Assert.Equal({"Banana"}, Titles(main.lvCustomPlaylist))
            End Sub)
    End Sub

    <Fact>
    Public Sub ScheduledPlaylistStartsAndMovesAWeekOn()
        Run(Sub()
                Dim files = Library()
                Dim zed = PlaylistOnlyTrack()
                Dim past = Today.AddDays(-5).AddHours(7).AddMinutes(30)
                Dim due = Now.AddSeconds(3)
                AddPlaylist(1, "Due", True, due, False, "", zed, files(0), files(1), files(2))
                AddPlaylist(2, "Old", True, past, True, "", files(0))
                Dim main = MainWindow()
                Assert.Equal(past.AddDays(7), CDate(Sql("radiomachine", "SELECT start_time FROM playlists WHERE playlist_number = 2")(0)))
                main.btnAutoDJ.PerformClick()
                Assert.True(WaitFor(Function() Now > due, 5000))
                Raise(main, "timerAutoDJEvents_Elapsed", Nothing, Nothing)
                Assert.Equal("Playlist: Due Playing Now", main.lblPlaylistName.Text)
                Assert.Equal({"Zed", "Cherry", "Apple", "Banana"}, Titles(main.lvMainList))
                Assert.Contains("Zed", {main.lblTitle.Text}.Concat(Titles(main.LVImmediatePlaylist)))
                Assert.Equal(due.AddDays(7), CDate(Sql("radiomachine", "SELECT start_time FROM playlists WHERE playlist_number = 1")(0)))
            End Sub)
    End Sub

End Class
