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

    Private Sub SelectOnly(ByVal main As frmMain, ParamArray titles() As String)
        For Each item As ListViewItem In main.lvMainList.Items
            item.Selected = titles.Contains(item.Text)
        Next
    End Sub

    Private Function Titles(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Where(Function(i) i.SubItems(6).Text <> "[DropTarget]").Select(Function(i) i.Text).ToArray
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

End Class
