' Auto DJ: the queue kept full from the main list, ad breaks, failing files, scheduled playlists.
Public Class AutoDJTests

    ' Tracks rows for tagged MP3s of a second (title = name), and for missing files ("Bad...").
    Private Sub AddTracks(ByVal good As Integer, Optional ByVal bad As Integer = 0)
        Dim folder = NewFolder("dj")
        For n = 1 To good
            ' MakeMp3 returns the path it wrote, and that path becomes FileName. The title equals
            ' Name, so lblTitle can be matched to a row.
            Sql("radiomachine", "INSERT INTO Tracks (Name, Artist, Album, Genre, RecordYear, Time, FileName) VALUES (?, 'A', 'X', 'Rock', '1999', 1, ?)", "Good" & n, MakeMp3(Path.Combine(folder, n & ".mp3"), 1, "Good" & n))
        Next
        For n = 1 To bad
            Sql("radiomachine", "INSERT INTO Tracks (Name, Artist, Album, Genre, RecordYear, Time, FileName) VALUES (?, 'A', 'X', 'Rock', '1999', 1, ?)", "Bad" & n, Path.Combine(folder, "missing" & n & ".mp3"))
        Next
    End Sub

    <Fact>
    Public Sub StartKeepsQueueFullAndPlaysOnUntilStop()
        Run(Sub()
                AddTracks(6)
                Dim main = MainWindow()
                main.btnAutoDJ.PerformClick()
                Assert.Equal("Stop Auto DJ", main.btnAutoDJ.Text)
                ' Right after the click the queue holds four tracks plus the drop row, and
                ' playback has not yet taken the first track off.
                Assert.Equal(5, main.LVImmediatePlaylist.Items.Count) ' four tracks above the drop row
                Assert.True(WaitFor(Function() main.Label3.Text = "Playing"))
                Dim first = main.lblTitle.Text
                ' Once the first track plays it has left the queue, which leaves three tracks
                ' above the drop row.
                Assert.Equal(4, main.LVImmediatePlaylist.Items.Count)
                ' At the end of the track the queue is refilled and the next one plays by itself.
                Assert.True(WaitFor(Function() main.lblTitle.Text <> first AndAlso main.lblTitle.Text <> "" AndAlso main.Label3.Text = "Playing", 4000))
                Assert.Equal(4, main.LVImmediatePlaylist.Items.Count)
                ' With the second track playing, exactly one play is expected in the log.
                Assert.Equal(1, CInt(Sql("radiomachineLog", "SELECT COUNT(*) FROM Tracks_played")(0)))
                ' The second click turns Auto DJ off and empties the queue down to the drop row,
                ' but it leaves the current track to play to its end.
                main.btnAutoDJ.PerformClick()
                Assert.Equal(1, main.LVImmediatePlaylist.Items.Count)
                Assert.False(main.AutoMode)
                Assert.True(WaitFor(Function() main.Label3.Text = "Stopped", 4000))
                Pump(500)
                Assert.Equal("Stopped", main.Label3.Text)
            End Sub)
    End Sub

    ' Types and advertisers of the next n items of AutoDJ_Productions.
    Private Function Items(ByVal productions As AutoDJ_Productions, ByVal n As Integer) As List(Of String)
        ' Range only counts the calls. Each NextItem call advances the rotation, so the list is in
        ' playing order: a commercial is recorded as its advertiser and every other item as its
        ' type.
        Return Enumerable.Range(1, n).Select(Function(x)
                                                 Dim t = productions.NextItem
                                                 Return If(t.Type = "Commercial", t.Advertiser, t.Type)
                                             End Function).ToList
    End Function

    <Fact>
    Public Sub BreaksRunIdCommercialsByAdvertiserInRotationThenTrailer()
        Run(Sub()
                ' Six productions: one ID, one trailer, and four commercials from three
                ' advertisers, with A owning two of them.
                Sql("radiomachine", "INSERT INTO Productions (Name, Type, Advertiser, FileName) VALUES ('Id', 'Station_ID', '', '/id.mp3'), ('Trail', 'Trailer', '', '/t.mp3'), ('A1', 'Commercial', 'A', '/a1.mp3'), ('A2', 'Commercial', 'A', '/a2.mp3'), ('B1', 'Commercial', 'B', '/b1.mp3'), ('C1', 'Commercial', 'C', '/c1.mp3')")
                ' Three advertisers: two breaks an hour, of 2 and 1 commercials.
                Dim productions As New AutoDJ_Productions
                Assert.Equal(2, productions.BreaksPerHour)
                Dim hour = Items(productions, 7)
                ' Advertisers here are single letters and type names are longer, so length 1 marks
                ' a commercial. The advertiser order is not fixed, so advertisers are masked as
                ' "*".
                Assert.Equal({"Station_ID", "*", "*", "Trailer", "Station_ID", "*", "Trailer"}, hour.Select(Function(t) If(t.Length = 1, "*", t)))
                ' Each advertiser is heard once in the hour, and sorting removes the order.
                Assert.Equal({"A", "B", "C"}, {hour(1), hour(2), hour(5)}.OrderBy(Function(a) a))
                ' The seventh item was the second break's trailer, and the break is expected to be
                ' over once that trailer has been handed out.
                Assert.False(productions.AdBreakPlaying)
                Dim nextHour = Items(productions, 7)
                ' In the next hour A, B and C again play once each, although A has two spots.
                Assert.Equal({"A", "B", "C"}, {nextHour(1), nextHour(2), nextHour(5)}.OrderBy(Function(a) a))
                ' Ten advertisers: three breaks an hour, of 4, 3 and 3 commercials.
                For Each advertiser In "DEFGHIJ"
                    ' For Each over a String yields Char, so CStr is needed for the advertiser
                    ' parameter; the names run D1 to J1, making ten advertisers in all.
                    Sql("radiomachine", "INSERT INTO Productions (Name, Type, Advertiser, FileName) VALUES (?, 'Commercial', ?, '/x.mp3')", advertiser & "1", CStr(advertiser))
                Next
                productions = New AutoDJ_Productions
                Assert.Equal(3, productions.BreaksPerHour)
                ' Sixteen items are three breaks of (1+4+1) + (1+3+1) + (1+3+1). A commercial maps
                ' to "c", and each type maps to its first letter: S for Station_ID, T for Trailer.
                Dim breaks = String.Join("", Items(productions, 16).Select(Function(t) If(t.Length = 1, "c", t(0))))
                Assert.Equal("SccccTSccc" & "TScccT", breaks)
                ' One advertiser: one commercial an hour, in every other break.
                Sql("radiomachine", "DELETE FROM Productions WHERE Advertiser > 'A'")
                productions = New AutoDJ_Productions
                ' There are still two breaks an hour, and A plays in every other one: S A T, S T,
                ' S A T gives "SATSTSAT". Here the first character is taken from either the
                ' advertiser or the type.
                Assert.Equal("SATSTSAT", String.Join("", Items(productions, 8).Select(Function(t) t(0))))
                ' Productions that cannot be read leave Auto DJ to the music.
                Sql("radiomachine", "DROP TABLE Productions")
                ' With the table gone, the constructor is expected to report no productions rather
                ' than let an exception reach the test.
                Assert.False(New AutoDJ_Productions().HasProductions)
            End Sub)
    End Sub

    <Fact>
    Public Sub FailingFileIsDroppedAndTheNextPlays()
        Run(Sub()
                AddTracks(6)
                Sql("radiomachine", "INSERT INTO Productions (Name, Type, Advertiser, FileName) VALUES ('Lost ID', 'Station_ID', '', '/nowhere/id.mp3')")
                Dim main = MainWindow()
                ' Production buttons are labelled with the production's name; clicking this one
                ' queues the ID ahead of Good1.
                AllControls(main).OfType(Of Button).First(Function(b) b.Text = "Lost ID").PerformClick()
                main.lvMainList.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Good1").Selected = True
                main.ToolStripMenuItem2.PerformClick()
                main.btnAutoDJ.PerformClick()
                ' Read before anything plays: row 0 is Lost ID, row 1 is Good1, and row 2 is the
                ' track after Good1.
                Dim afterGood1 = main.LVImmediatePlaylist.Items(2).Text
                Assert.True(WaitFor(Function() main.lblTitle.Text = "Good1" AndAlso main.Label3.Text = "Playing"))
                ' Both Lost ID and Good1 have left the queue, so the track that followed Good1 now
                ' heads it.
                Assert.Equal(afterGood1, main.LVImmediatePlaylist.Items(0).Text)
                Assert.True(main.AutoMode)
            End Sub)
    End Sub

    <Fact>
    Public Sub AdBreakComesDueOnTheGridAndPlaysIdCommercialTrailer()
        Run(Sub()
                AddTracks(6)
                Dim folder = NewFolder("ads")
                ' One production of each type, each a real one-second file, so the whole break can
                ' play through.
                For Each row In {({"Id", "Station_ID", ""}), ({"Spot", "Commercial", "Acme"}), ({"Promo", "Trailer", ""})}
                    Sql("radiomachine", "INSERT INTO Productions (Name, Type, Advertiser, FileName) VALUES (?, ?, ?, ?)", row(0), row(1), row(2), MakeMp3(Path.Combine(folder, row(0) & ".mp3"), 1, row(0)))
                Next
                Dim main = MainWindow()
                main.btnAutoDJ.PerformClick()
                ' The break time is a private field, so it is read and written through reflection.
                Dim due = GetType(frmMain).GetField("nextAdBreakTime", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                ' The break time is set from Now plus 30 minutes at the click; the 29.9 lower
                ' bound leaves six seconds of slack for the work done since.
                Assert.InRange(CDate(due.GetValue(main)), Now.AddMinutes(29.9), Now.AddMinutes(30)) ' one advertiser: two breaks an hour
                ' The break time passes and the events timer ticks.
                Dim passed = Now.AddSeconds(-1)
                due.SetValue(main, passed)
                Raise(main, "timerAutoDJEvents_Elapsed", Nothing, Nothing)
                ' The next break is 30 minutes after the old due time, not after now, which keeps
                ' breaks on a fixed grid.
                Assert.Equal(passed.AddMinutes(30), CDate(due.GetValue(main)))
                ' COUNT(*) comes back as a Long, and Equals on boxed values needs the matching
                ' type, hence 1L. The 15 s covers the current song plus three one-second
                ' productions.
                Assert.True(WaitFor(Function() Sql("radiomachineLog", "SELECT COUNT(*) FROM Tracks_played WHERE type = 'Trailer'")(0).Equals(1L), 15000))
                ' The rows that are not songs show the break played the ID, then the commercial,
                ' then the trailer.
                Assert.Equal({"Station_ID", "Commercial", "Trailer"}, Sql("radiomachineLog", "SELECT type FROM Tracks_played WHERE type <> 'song'"))
                Assert.True(main.AutoMode)
            End Sub)
    End Sub

    ' Playlist 1 of these Tracks rows, shown through Playlists > Display Playlist > Custom Playlist.
    Private Sub DisplayPlaylist(ByVal main As frmMain, ByVal names As String)
        ' Playlist 1 is named "Short", with auto_play, duration and shuffle all 0.
        Sql("radiomachine", "INSERT INTO playlists (playlist_number, playlist_name, auto_play, start_time, duration, shuffle) VALUES (1, 'Short', 0, '2020-01-06 10:00:00', 0, 0)")
        ' Members are linked by FileName and copied from the Tracks rows that match the LIKE
        ' pattern: "Good1" picks one row, "Bad%" picks every missing file.
        Sql("radiomachine", "INSERT INTO tracks_playlists (Tracks, Playlists) SELECT FileName, 1 FROM Tracks WHERE Name LIKE ?", names)
        ' This answer is queued before the menu click that opens the playlists window; it selects
        ' the first playlist and displays it.
        Answers.Enqueue(Sub(f)
                            CType(f, frmDisplayPlaylists).lbPlaylists.SelectedIndex = 0
                            Click(f, "Display Playlist")
                        End Sub)
        main.CustomPlaylistToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub PlayedThroughPlaylistReturnsToAllMusic()
        Run(Sub()
                AddTracks(6)
                Dim main = MainWindow()
                DisplayPlaylist(main, "Good1")
                Assert.Equal("Custom Playlist: Short", main.lblPlaylistName.Text)
                Assert.Equal(1, main.lvMainList.Items.Count)
                main.btnAutoDJ.PerformClick()
                ' A one-track playlist runs out, and Auto DJ is expected to fall back to All Music
                ' with all six tracks.
                Assert.True(WaitFor(Function() main.lblPlaylistName.Text = "All Music", 8000))
                Assert.Equal(6, main.lvMainList.Items.Count)
                Assert.True(main.AutoMode)
                Assert.True(WaitFor(Function() main.lblTitle.Text = "Good1", 8000))
                Assert.True(WaitFor(Function() main.lblTitle.Text <> "Good1" AndAlso main.Label3.Text = "Playing", 4000))
            End Sub)
    End Sub

    <Fact>
    Public Sub TwentyFailuresInARowSwitchToAllMusicThenOfferRebuildOrStop()
        Run(Sub()
                ' There are thirty failing rows and no good ones, which is more than the twenty
                ' retries the expected message names.
                AddTracks(0, 30)
                Dim main = MainWindow()
                DisplayPlaylist(main, "Bad%")
                main.btnAutoDJ.PerformClick()
                Dim sawAllMusic As Boolean
                ' This answer is queued after Auto DJ starts, so it meets the timeout prompt. It
                ' records whether the list was already back on All Music with Auto DJ still on,
                ' then cancels.
                Answers.Enqueue(Sub(f)
                                    sawAllMusic = main.lblPlaylistName.Text = "All Music" AndAlso main.AutoMode
                                    Click(f, "Cancel")
                                End Sub)
                ' Twenty failures can take a while, so the wait for the timeout message is 20 s.
                Assert.True(WaitFor(Function() Seen.Any(Function(t) t.StartsWith("Auto DJ timed out after 20 retries")), 20000))
                Assert.True(sawAllMusic)
                ' Cancelling the prompt is expected to turn Auto DJ off and reset the button.
                Assert.True(WaitFor(Function() Not main.AutoMode))
                Assert.Equal("Start Auto DJ", main.btnAutoDJ.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ScheduleCheckWithNoPlaylistLeavesMainListAndAutoDJ()
        Run(Sub()
                AddTracks(3)
                Dim main = MainWindow()
                main.btnAutoDJ.PerformClick()
                ' Ten seconds pass: the Auto DJ events timer's Elapsed handler runs.
                Raise(main, "timerAutoDJEvents_Elapsed", Nothing, Nothing)
                ' A short pump lets any UI work queued by the handler run before the checks.
                Pump(200)
                Assert.Equal(3, main.lvMainList.Items.Count)
                Assert.Equal("All Music", main.lblPlaylistName.Text)
                Assert.True(main.AutoMode)
                Assert.DoesNotContain(Seen, Function(s) s.StartsWith("There needs to be at least one track"))
            End Sub)
    End Sub

End Class
