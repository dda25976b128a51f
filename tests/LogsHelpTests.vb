' Music Log, Commercial Log, Help and About, Close: the real main window and the
' windows its menus open, on plays the player logs in radiomachineLog (Tracks_played).
Public Class LogsHelpTests

    ''' <summary>Queues one item on the main window (a main list row or a production button) and plays it until it is logged.</summary>
    Private Sub PlayLogged(ByVal main As frmMain, ByVal queue As Action)
        ' The count is taken before queueing; any later change shows that a new play was logged.
        Dim logged = Sql("radiomachineLog", "SELECT COUNT(*) FROM Tracks_played")(0)
        queue()
        main.btnPlay.PerformClick()
        ' Boxed counts are compared with Equals. The 8 s covers starting and finishing a
        ' one-second file.
        Assert.True(WaitFor(Function() Not Sql("radiomachineLog", "SELECT COUNT(*) FROM Tracks_played")(0).Equals(logged), 8000))
    End Sub

    ''' <summary>Adds a play shaped as the player's LogTrack writes it.</summary>
    Private Sub Logged(ByVal name As String, ByVal type As String, ByVal advertiser As String, ByVal played As Date)
        Sql("radiomachineLog", "INSERT INTO Tracks_played (name, artist, album, type, advertiser, time_played) VALUES (?, 'Artist', 'Album', ?, ?, ?)", name, type, advertiser, played)
    End Sub

    ''' <summary>The main window over a library of one track, so the Options dialog does not open by itself.</summary>
    Private Function MainWithLibrary() As frmMain
        ' The file does not exist; the row only makes the library non-empty.
        Sql("radiomachine", "INSERT INTO Tracks (Name, Artist, Album, Genre, RecordYear, Time, FileName) VALUES ('Track', 'Band', 'Record', 'Rock', '1999', 1, '/none.mp3')")
        Return MainWindow()
    End Function

    Private Function OpenedForm(Of T As Form)(ByVal item As ToolStripMenuItem) As T
        item.PerformClick()
        ' The menu opens the window without blocking, so the helper waits for it to appear in
        ' OpenForms.
        Assert.True(WaitFor(Function() Application.OpenForms.OfType(Of T).Any))
        Return Application.OpenForms.OfType(Of T).First
    End Function

    Private Function Rows(ByVal grid As DataGrid, ByVal column As String) As String()
        ' The grid is bound to a DataSet, and the first table's column values are read as strings.
        Return DirectCast(grid.DataSource, Data.DataSet).Tables(0).Rows.Cast(Of Data.DataRow).Select(Function(r) CStr(r(column))).ToArray
    End Function

    <Fact>
    Public Sub MusicLogListsSongsPlayedThatDayOldestFirst()
        Run(Sub()
                Dim song = MakeMp3(Path.Combine(NewFolder("musiclog"), "played.mp3"), 1, "Played Song")
                Sql("radiomachine", "INSERT INTO Tracks (Name, Artist, Album, Genre, RecordYear, Time, FileName) VALUES ('Played Song', 'Band', 'Record', 'Rock', '1999', 1, ?)", song)
                Dim main = MainWindow()
                PlayLogged(main, Sub()
                                     main.lvMainList.Items(0).Selected = True
                                     main.ToolStripMenuItem2.PerformClick()
                                 End Sub)
                ' One second after midnight is earlier than the song just played, so it should
                ' list first.
                Logged("Earlier Song", "song", "", Today.AddSeconds(1))
                ' Yesterday's play must be left out.
                Logged("Yesterday Song", "song", "", Today.AddSeconds(-1))
                ' A commercial on the same day must be left out, because the log lists songs only.
                Logged("An Ad", "Commercial", "Acme", Today.AddSeconds(2))

                Dim log = OpenedForm(Of MusicLog)(main.MusicLogToolStripMenuItem)
                log.DatePicker.Value = Today
                log.bntSearch.PerformClick()
                Assert.Equal({"Earlier Song", "Played Song"}, Rows(log.DataGrid1, "name"))
                ' The second row is the real play, whose artist and album come from its Tracks
                ' row.
                Assert.Equal({"Band", "Record"}, {Rows(log.DataGrid1, "artist")(1), Rows(log.DataGrid1, "album")(1)})
                ' A second search keeps the columns Title, Artist, Album, Time Played.
                log.bntSearch.PerformClick()
                ' A repeated search must not add or rename column styles.
                Assert.Equal({"Title", "Artist", "Album", "Time Played"}, log.DataGrid1.TableStyles("Table").GridColumnStyles.Cast(Of DataGridColumnStyle).Select(Function(c) c.HeaderText))
            End Sub)
    End Sub

    <Fact>
    Public Sub MusicLogKeepsToTheTimesAndRefusesASecondTimeNotLater()
        Run(Sub()
                Dim day = New Date(2025, 3, 9)
                ' 09:59:59, one second before the window opens.
                Logged("Too Early", "song", "", day.AddHours(9).AddMinutes(59).AddSeconds(59))
                Logged("First Minute", "song", "", day.AddHours(10))
                Logged("Last Minute", "song", "", day.AddHours(10).AddMinutes(5).AddSeconds(59))
                ' 10:06:00, the first second after the window closes.
                Logged("Too Late", "song", "", day.AddHours(10).AddMinutes(6))
                Dim log = OpenedForm(Of MusicLog)(MainWithLibrary().MusicLogToolStripMenuItem)
                log.DatePicker.Value = day
                log.TimePicker1.Value = log.TimePicker1.Value.Date.AddHours(10)
                ' With the window from 10:00 to 10:05, the last minute counts in full: 10:05:59 is
                ' in and 10:06:00 is out.
                log.TimePicker2.Value = log.TimePicker1.Value.AddMinutes(5)
                log.bntSearch.PerformClick()
                Assert.Equal({"First Minute", "Last Minute"}, Rows(log.DataGrid1, "name"))

                Dim shown = log.DataGrid1.DataSource
                ' Equal times are refused just as a later first time is.
                log.TimePicker2.Value = log.TimePicker1.Value
                log.bntSearch.PerformClick()
                Assert.Contains("The first time value should be earlier in the day than the second time value.", Seen)
                ' After a refused search the grid keeps the earlier result.
                Assert.Same(shown, log.DataGrid1.DataSource)
            End Sub)
    End Sub

    <Fact>
    Public Sub CommercialLogCountsAnAdvertisersPlaysInAMonth()
        Run(Sub()
                Dim ad = MakeMp3(Path.Combine(NewFolder("commerciallog"), "ad.mp3"), 1, Nothing)
                Sql("radiomachine", "INSERT INTO Productions (Name, Type, Advertiser, FileName) VALUES ('Acme Ad', 'Commercial', 'Acme', ?)", ad)
                Dim main = MainWithLibrary()
                main.RadioButton1.Checked = True
                PlayLogged(main, Sub() AllControls(main).OfType(Of Button).First(Function(b) b.Text = "Acme Ad").PerformClick())
                ' The first day of the current month.
                Dim month = New Date(Today.Year, Today.Month, 1)
                Logged("Acme Earlier", "Commercial", "Acme", month)
                ' One second before the month starts, so it falls in the previous month.
                Logged("Acme Last Month", "Commercial", "Acme", month.AddSeconds(-1))
                ' The same month a year earlier must not count, so the year is part of the match.
                Logged("Acme Last Year", "Commercial", "Acme", month.AddYears(-1))
                ' A different advertiser must not count.
                Logged("Bobs Ad", "Commercial", "Bobs", month)

                Dim log = OpenedForm(Of CommercialLog)(main.CommercialLogToolStripMenuItem)
                ' The advertiser list offers each advertiser in the log once.
                Assert.Equal({"Acme", "Bobs"}, log.cboAdvertiser.Items.Cast(Of String).OrderBy(Function(a) a))
                log.dtpMonth.Value = Today
                log.dtpYear.Value = Today
                log.cboAdvertiser.SelectedItem = "Acme"
                log.btnSearch.PerformClick()
                ' The play at month start comes before the play just made.
                Assert.Equal({"Acme Earlier", "Acme Ad"}, Rows(log.DataGrid1, "name"))
                ' The count covers only Acme's two plays this month.
                Assert.Equal("Commercials played 2 times.", log.Label4.Text)
                log.btnSearch.PerformClick()
                Assert.Equal(3, log.DataGrid1.TableStyles("Table").GridColumnStyles.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub HelpContentsIndexAndF1OpenTheHelpFileInTheViewer()
        Run(Sub()
                Dim args = Path.Combine(Dir, "viewer-args.txt")
                Dim viewer = Path.Combine(Dir, "viewer.sh")
                File.Delete(args)
                ' The script appends its arguments as one line per call, so the number of lines
                ' counts how often help was opened.
                File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$@"" >> """ & args & """" & vbLf)
                Diagnostics.Process.Start("chmod", "+x """ & viewer & """").WaitForExit()
                ' The viewer is set to the script before the window opens.
                Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
                Dim main = MainWithLibrary()
                main.ContentsToolStripMenuItem.PerformClick()
                main.IndexToolStripMenuItem.PerformClick()
                ' F1 reaches Mono's X11 driver as WM_HELP to the focused control alone.
                main.lvMainList.Focus()
                ' The help message goes only to the focused control, so the test waits until focus
                ' has settled.
                Assert.True(WaitFor(Function() main.ActiveControl Is main.lvMainList AndAlso main.lvMainList.Focused))
                ' Raise calls the protected WndProc directly with a help message whose wParam and
                ' lParam are zero.
                Raise(main.lvMainList, "WndProc", Message.Create(main.lvMainList.Handle, &H53, IntPtr.Zero, IntPtr.Zero))
                ' Three lines are expected: one each for Contents, Index and F1.
                Assert.True(WaitFor(Function() File.Exists(args) AndAlso File.ReadAllLines(args).Length = 3))
                Dim chm = Path.Combine(Dir, "RadioMachineHelp.chm")
                Assert.Equal({chm, chm, chm}, File.ReadAllLines(args))
                ' ASCII is enough to find page names stored as plain bytes inside the CHM.
                Dim names = System.Text.Encoding.ASCII.GetString(File.ReadAllBytes(chm))
                Assert.All({"/file.html", "/playlists.html", "/logs.html", "/options.html", "/help.html", ".hhc", ".hhk"}, Sub(page) Assert.Contains(page, names))
            End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsOverTheMainWindow()
        Run(Sub()
                Dim main = MainWithLibrary()
                Dim owner As Form = Nothing
                Dim title As String = Nothing
                ' The action receives the About box, records its owner and title, and closes it.
                Answers.Enqueue(Sub(f)
                                    owner = f.Owner
                                    title = f.Text
                                    f.Close()
                                End Sub)
                main.AboutRadioMachineToolStripMenuItem.PerformClick()
                Assert.Contains("frmAboutBox", Seen)
                Assert.Same(main, owner)
                Assert.StartsWith("About ", title)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingAsksAndCancelKeepsTheProgramRunning()
        Run(Sub()
                Dim main = MainWithLibrary()
                ' The answer is queued before Close, because the confirmation appears during
                ' Close.
                Answer("Cancel")
                main.Close()
                Assert.Contains("Are you sure you want to shut down Radio Machine?", Seen)
                ' Cancel aborts the close, so the window is still shown.
                Assert.True(main.Visible)
                Answer("OK")
                main.Close()
                ' OK lets the close go through, and the form is disposed.
                Assert.True(main.IsDisposed)
            End Sub)
    End Sub

End Class
