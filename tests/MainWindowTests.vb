' Browse, Playing Next, Player, Production buttons: the real main window.
Public Class MainWindowTests

    ' A tagged MP3 of this length, listed in Tracks.
    Private Shared Sub Track(ByVal title As String, ByVal seconds As Double, Optional ByVal artist As String = "Artist")
        ' The album is the title plus " LP", which the queue-row check later expects as "A LP";
        ' the MP3 on disk lasts this many seconds, so the player's timings follow it.
        Dim file = MakeMp3(Path.Combine(Dir, "data", "tracks", title & ".mp3"), seconds, title, artist, title & " LP")
        ' CInt gives the Time column whole seconds; Genre and RecordYear are the same for every
        ' track.
        Sql("radiomachine", "INSERT INTO Tracks (Name, Artist, Album, Genre, RecordYear, Time, FileName) VALUES (?, ?, ?, 'Rock', '1999', ?, ?)", title, artist, title & " LP", CInt(seconds), file)
    End Sub

    ' Selects the main list row with this title and double-clicks it.
    Private Shared Sub PlayNext(ByVal main As frmMain, ByVal title As String)
        ' First throws when no row's text equals the title, so a track missing from the list fails
        ' the test here; the row is selected first because the double-click is expected to act on
        ' the selected row.
        main.lvMainList.Items.Cast(Of ListViewItem).First(Function(i) i.Text = title).Selected = True
        ' Raising the protected OnDoubleClick by name fires the list's DoubleClick event without a
        ' real mouse.
        Raise(main.lvMainList, "OnDoubleClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The queue keeps a blank last row, so with A, B and C queued this reads "A,B,C,".
    ''' </summary>
    Private Shared Function Queued(ByVal main As frmMain) As String
        Return String.Join(",", main.LVImmediatePlaylist.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
    End Function

    <Fact>
    Public Sub BrowseSortsJumpsToLetterAndSearches()
        Run(Sub()
                ' Each entry is "title|artist", split on the bar; no file is made because this
                ' test only browses and searches.
                For Each t In {"Yellow|Bob", "Blue|Ann", "Black|Cid", "Green|Abe"}
                    Sql("radiomachine", "INSERT INTO Tracks (Name, Artist, Time, FileName) VALUES (?, ?, 60, '/x.mp3')", t.Split("|"c)(0), t.Split("|"c)(1))
                Next
                Dim main = MainWindow()
                Dim list = main.lvMainList
                ' Clicking column 1 sorts by artist and marks that header; column 0 reads plain
                ' "Title".
                Raise(list, "OnColumnClick", New ColumnClickEventArgs(1))
                Assert.Equal("(Sorted by) ARTIST", list.Columns(1).Text)
                Assert.Equal("Title", list.Columns(0).Text)
                Assert.Equal({"Abe", "Ann", "Bob", "Cid"}, list.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))

                ' The letter button looks in the sorted column: Black is picked because its
                ' artist, Cid, is the first artist starting with C.
                main.btnC.PerformClick()
                Assert.Equal("Black", list.SelectedItems(0).Text)

                main.txtSearch.Text = "b"
                ' The search runs over the sorted column: "b" first hits Abe, and Find next goes
                ' on to Bob, passing Ann even though her title Blue holds a B.
                main.btnSearch.PerformClick()
                Assert.Equal("Abe", list.SelectedItems(0).SubItems(1).Text)
                Assert.Equal("Find next", main.btnSearch.Text)
                main.btnSearch.PerformClick()
                Assert.Equal("Bob", list.SelectedItems(0).SubItems(1).Text)

                ' A new word starts over, and matching ignores case, since "ci" finds Cid; no
                ' message has been seen yet.
                main.txtSearch.Text = "ci"
                main.btnSearch.PerformClick()
                Assert.Equal(("Cid", 0), (list.SelectedItems(0).SubItems(1).Text, Seen.Count))
                main.txtSearch.Text = "zz"
                ' A word found nowhere shows a message naming the sorted column's header and puts
                ' the button text back to Search.
                main.btnSearch.PerformClick()
                Assert.Equal({"Search word not found in (Sorted by) ARTIST"}, Seen)
                Assert.Equal("Search", main.btnSearch.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub PlayingNextQueuesFromMainListAndMovesByDrag()
        Run(Sub()
                For Each t In {"A", "B", "C", "D"}
                    Track(t, 1, "By " & t)
                Next
                Dim main = MainWindow()
                Dim queue = main.LVImmediatePlaylist
                ' With nothing queued, the double-clicked track is queued and also shown in the
                ' title, artist and length labels.
                PlayNext(main, "A")
                Assert.Equal(("A", "By A", "0:01"), (main.lblTitle.Text, main.lblArtist.Text, main.Label2.Text))
                main.lvMainList.Items(1).Selected = True
                ' Enter on a selected row and the context menu item queue the same way a
                ' double-click does.
                Raise(main.lvMainList, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                main.lvMainList.Items(2).Selected = True
                main.ToolStripMenuItem2.PerformClick()
                Assert.Equal("A,B,C,", Queued(main))
                ' Queue rows hold title, artist, album, the type "song", an empty fifth column
                ' that the production test fills with the advertiser, and the length.
                Assert.Equal({"A", "By A", "A LP", "song", "", "0:01"}, queue.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(6).Select(Function(s) s.Text))

                ' A drag from the main list onto A goes in above A; a drag of C onto A moves it (each
                ' dragged row selected, as the mouse press leaves it).
                Dim dragTo = Sub(source As ListView, item As ListViewItem, target As Integer)
                                 item.Selected = True
                                 Raise(source, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                                 ' DragEventArgs takes screen coordinates, so the point 3 pixels
                                 ' inside the target row's corner is converted from the queue's
                                 ' own coordinates.
                                 Dim p = queue.PointToScreen(queue.Items(target).Bounds.Location + New Drawing.Size(3, 3))
                                 ' The dragged ListViewItem itself is the data, with Copy as both
                                 ' the allowed and the chosen effect.
                                 Dim args As New DragEventArgs(New DataObject(item), 0, p.X, p.Y, DragDropEffects.Copy, DragDropEffects.Copy)
                                 ' DragOver is raised before DragDrop with the same arguments, as
                                 ' in a real drag.
                                 Raise(queue, "OnDragOver", args)
                                 Raise(queue, "OnDragDrop", args)
                             End Sub
                dragTo(main.lvMainList, main.lvMainList.Items(3), 0)
                ' D dropped on row 0 goes in above A and becomes the cued track shown in the title
                ' label.
                Assert.Equal(("D,A,B,C,", "D"), (Queued(main), main.lblTitle.Text))
                ' In D,A,B,C row 3 is C; dropping it on row 1, which holds A, moves it there,
                ' giving D,C,A,B.
                dragTo(queue, queue.Items(3), 1)
                Assert.Equal(("D,C,A,B,", "D"), (Queued(main), main.lblTitle.Text))
                ' A row dropped back onto itself stays where it was.
                dragTo(queue, queue.Items(1), 1)
                ' The row dropped onto itself also stays selected.
                Assert.Equal(("D,C,A,B,", "C"), (Queued(main), queue.SelectedItems(0).Text))
            End Sub)
    End Sub

    <Fact>
    Public Sub PlayingNextRemovesTracksAndInsertsOneBreak()
        Run(Sub()
                ' B lasts 2 seconds, so its length label reads 0:02 once it is cued.
                Track("A", 1) : Track("B", 2) : Track("C", 1)
                Dim main = MainWindow()
                Dim queue = main.LVImmediatePlaylist
                For Each t In {"A", "B", "C"}
                    PlayNext(main, t)
                Next
                queue.Items(2).Selected = True
                ' Delete on the selected C removes it, leaving A, B and the blank row.
                Raise(queue, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                queue.Items(0).Selected = True
                ' Double-clicking a queue row removes it too; removing the head moves the cue to
                ' B.
                Raise(queue, "OnDoubleClick", EventArgs.Empty)
                Assert.Equal("B,", Queued(main))
                Assert.Equal(("B", "0:02"), (main.lblTitle.Text, main.Label2.Text))
                queue.Items(1).Selected = True
                ' Row 1 is now the blank last row, which Delete leaves in place.
                Raise(queue, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                Assert.Equal("B,", Queued(main))

                main.btnBreak.PerformClick()
                ' The second Break click adds nothing, since a break already ends the queue.
                main.btnBreak.PerformClick()
                Assert.Equal("B,[Break],", Queued(main))
                PlayNext(main, "C")
                main.AutoMode = True
                ' With AutoMode on, Break adds no break after C.
                main.btnBreak.PerformClick()
                Assert.Equal("B,[Break],C,", Queued(main))
            End Sub)
    End Sub

    <Fact>
    Public Sub PlayerPlaysPausesSeeksHaltsAtBreakAndLogs()
        Run(Sub()
                Track("A", 2, "Ann") : Track("B", 1) : Track("C", 2) : Track("D", 1)
                Dim main = MainWindow()
                Dim player = main.MediaPlayer1
                For Each t In {"A", "B"}
                    PlayNext(main, t)
                Next
                ' The queue is A, B, a break, then C, so play should halt after B.
                main.btnBreak.PerformClick()
                PlayNext(main, "C")
                ' The banner's position is kept to show that it scrolls while playing and stands
                ' still while paused.
                Dim banner = main.lblAutoDJ.Left
                ' Space on the form starts the cued track; A then leaves the queue.
                Raise(main, "OnKeyDown", New KeyEventArgs(Keys.Space))
                Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, player.playState)
                Assert.Equal(("A", "Ann", "0:02", "Playing"), (main.lblTitle.Text, main.lblArtist.Text, main.Label2.Text, main.Label3.Text))
                Assert.Equal("B,[Break],C,", Queued(main))
                ' One second into the 2-second A, elapsed and remaining both read 0:01; the bar
                ' runs to 1000, as the seek below uses, so halfway is about 500 and 450 leaves
                ' slack.
                Assert.True(WaitFor(Function() main.Label1.Text = "0:01" AndAlso main.lblCountdown.Text = "0:01" AndAlso main.TrackBar1.Value >= 450, 2000))
                Assert.NotEqual(banner, main.lblAutoDJ.Left)

                main.btnPause.PerformClick()
                ' The position taken right after pausing must still hold after 300 ms of pumped
                ' messages, as must the banner's Left.
                Dim paused = player.Ctlcontrols.currentPosition
                banner = main.lblAutoDJ.Left
                Pump(300)
                Assert.Equal((WMPLib.WMPPlayState.wmppsPaused, "Paused", paused, banner), (player.playState, main.Label3.Text, player.Ctlcontrols.currentPosition, main.lblAutoDJ.Left))
                main.btnPause.PerformClick()
                Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, player.playState)

                ' Dragging the thumb to the end seeks there; B then plays by itself and play
                ' halts at the break, showing C.
                Raise(main.TrackBar1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                ' The thumb is set between MouseDown and MouseUp, so the seek happens as the drag
                ' ends.
                main.TrackBar1.Value = 1000
                Raise(main.TrackBar1, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                Assert.True(WaitFor(Function() main.lblTitle.Text = "B", 1000))
                Assert.True(WaitFor(Function() main.Label3.Text = "Stopped", 2500))
                Assert.Equal(("C", "0:02", "C,"), (main.lblTitle.Text, main.Label2.Text, Queued(main)))
                ' Only the played tracks A and B are logged, as songs with an empty advertiser;
                ' the one-minute window leaves out older rows.
                Assert.Equal({"A|Ann|A LP|song|", "B|Artist|B LP|song|"}, Sql("radiomachineLog", "SELECT name || '|' || artist || '|' || album || '|' || type || '|' || advertiser FROM Tracks_played WHERE time_played > ?", Now.AddMinutes(-1)))

                ' Back stops at the start; Forward cues the next track.
                main.btnPlay.PerformClick()
                PlayNext(main, "D")
                main.btnBack.PerformClick()
                ' The tuple checks the stopped state, the 0:00 label, the bar's Integer 0 and the
                ' position's Double 0.0.
                Assert.Equal((WMPLib.WMPPlayState.wmppsStopped, "0:00", 0, 0.0), (player.playState, main.Label1.Text, main.TrackBar1.Value, player.Ctlcontrols.currentPosition))
                main.btnForward.PerformClick()
                Assert.Equal(("D", "0:01"), (main.lblTitle.Text, main.Label2.Text))
                ' After Forward the player's URL points at D's file.
                Assert.EndsWith("D.mp3", player.URL)
            End Sub)
    End Sub

    <Fact>
    Public Sub PlayerReportsMissingFile()
        Run(Sub()
                ' This path is never created, so playing it has to fail.
                Sql("radiomachine", "INSERT INTO Tracks (Name, Artist, Time, FileName) VALUES ('Gone', 'X', 60, ?)", Path.Combine(Dir, "data", "gone.mp3"))
                Dim main = MainWindow()
                PlayNext(main, "Gone")
                main.btnPlay.PerformClick()
                Assert.Contains("The current track has a *%#$@^* problem! Try another track.", Seen)
            End Sub)
    End Sub

    <Fact>
    Public Sub ProductionButtonsQueueAndPlaySoundFX()
        Run(Sub()
                ' One 1-second MP3 is shared by every commercial, station ID and trailer.
                Dim ad = MakeMp3(Path.Combine(Dir, "data", "prod", "ad.mp3"), 1, "Ad")
                ' Seventeen commercials are stored, but only sixteen buttons are expected, so the
                ' seventeenth gets none.
                For i = 1 To 17
                    Sql("radiomachine", "INSERT INTO Productions (Name, Type, Advertiser, FileName) VALUES (?, 'Commercial', 'Acme', ?)", "Ad " & i, ad)
                Next
                ' The sound effects last 0.6 and 5 seconds, so Boom ends by itself within the wait
                ' below while Bang is still playing when it is stopped.
                Sql("radiomachine", "INSERT INTO Productions (Name, Type, FileName) VALUES ('ID', 'Station_ID', ?), ('Trail', 'Trailer', ?), ('Boom', 'Sound_FX', ?), ('Bang', 'Sound_FX', ?)", ad, ad,
                    MakeWav(Path.Combine(Dir, "data", "prod", "boom.wav"), 0.6), MakeWav(Path.Combine(Dir, "data", "prod", "bang.wav"), 5))
                Dim main = MainWindow()
                ' Production buttons are the form's buttons tagged with an Integer, in tag order;
                ' the lambda is called again after each category change so that it sees the
                ' buttons on the form at that moment.
                Dim buttons = Function() main.Controls.OfType(Of Button).Where(Function(b) TypeOf b.Tag Is Integer).OrderBy(Function(b) CInt(b.Tag)).ToList
                ' With no category picked, only the Station_ID production is shown.
                Assert.Equal({"ID"}, buttons().Select(Function(b) b.Text))
                main.RadioButton3.Checked = True
                Assert.Equal({"Trail"}, buttons().Select(Function(b) b.Text))

                main.RadioButton1.Checked = True
                Dim ads = buttons()
                Assert.Equal(Enumerable.Range(1, 16).Select(Function(i) "Ad " & i), ads.Select(Function(b) b.Text))
                ' Buttons fill two columns 120 pixels apart, row by row, 38 pixels per row: index
                ' i sits in column i Mod 2, row i \ 2, so Ad 16 (index 15) is in the right column,
                ' 7 × 38 = 266 pixels below Ad 1.
                Assert.Equal((ads(0).Left + 120, ads(0).Top, ads(0).Left, ads(0).Top + 7 * 38), (ads(15).Left, ads(1).Top, ads(14).Left, ads(15).Top))
                ads(2).PerformClick()
                ' A commercial queues with empty artist and album, type Commercial and its
                ' advertiser, and becomes the cued title.
                Assert.Equal({"Ad 3", "", "", "Commercial", "Acme"}, main.LVImmediatePlaylist.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(5).Select(Function(s) s.Text))
                Assert.Equal("Ad 3", main.lblTitle.Text)
                main.btnPlay.PerformClick()
                Assert.True(WaitFor(Function() Sql("radiomachineLog", "SELECT type || '|' || advertiser FROM Tracks_played").Contains("Commercial|Acme"), 3000))

                main.RadioButton4.Checked = True
                Dim fx = buttons()
                fx(1).PerformClick()
                ' A playing sound effect's button turns into a red Stop; clicking it again
                ' restores the name in black.
                Assert.Equal(("Stop", Drawing.Color.Red), (fx(1).Text, fx(1).ForeColor))
                fx(1).PerformClick()
                Assert.Equal(("Bang", Drawing.Color.Black), (fx(1).Text, fx(1).ForeColor))
                fx(0).PerformClick()
                Assert.Equal("Stop", fx(0).Text)
                Assert.True(WaitFor(Function() fx(0).Text = "Boom", 2000))
                ' A sound file that no longer loads leaves nothing to play, not the sound before it.
                Sql("radiomachine", "UPDATE Productions SET FileName = '/nowhere/boom.wav' WHERE Name = 'Boom'")
                ' Switching to another category and back reloads the effects from the database,
                ' which now points Boom at a missing file.
                main.RadioButton1.Checked = True
                main.RadioButton4.Checked = True
                Assert.Contains("Unable to load sound FX File /nowhere/boom.wav", Seen)
                buttons()(0).PerformClick()
                ' The form's non-public soundPlayer0 is read by reflection, and after the click it
                ' must not be playing.
                Assert.False(CType(GetType(frmMain).GetProperty("soundPlayer0", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(main), DXPlayer).IsPlaying)
            End Sub)
    End Sub

End Class
