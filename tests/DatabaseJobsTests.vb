' Options, Refresh Music Database, Delete a file: the real windows on the real databases.
Public Class DatabaseJobsTests

    ''' <summary>Answers a FolderBrowserDialog: opens its tree down to folder, selects it and clicks OK.</summary>
    Private Sub PickFolder(ByVal f As Form, ByVal folder As String)
        ' The dialog's tree starts at its top node, goes through "My Computer" to the root folder,
        ' and then goes down one level for each path segment.
        Dim tree = AllControls(f).OfType(Of TreeView).First
        Dim node = tree.Nodes(0)
        node.Expand()
        node = node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "My Computer")
        node.Expand()
        node = node.Nodes(0)   ' the root folder
        ' Empty parts are dropped, so "/tmp/a/options" gives tmp, a and options. Each node is
        ' expanded before searching so that its children are loaded.
        For Each part In folder.Split("/"c).Where(Function(p) p <> "")
            node.Expand()
            node = node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = part)
        Next
        tree.SelectedNode = node
        Click(f, "OK")
    End Sub

    Private Function AdminPW(ByVal main As frmMain) As Object
        ' The password is a private field; it is returned as Object so that its declared type does
        ' not matter.
        Return GetType(frmMain).GetField("AdminPW", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(main)
    End Function

    Private Function Options() As List(Of String)
        ' Each row becomes "option=value", and ordering by autonumber keeps the order in which
        ' options were stored.
        Return Sql("radiomachine", "SELECT [option] || '=' || [value] FROM options ORDER BY autonumber").Cast(Of String).ToList
    End Function

    <Fact>
    Public Sub OptionsAreStoredShownAgainAndOfferRebuild()
        Run(Sub()
                Dim folder = NewFolder("options")
                ' One Tracks row keeps the Options window from opening by itself on an empty
                ' library.
                Sql("radiomachine", "INSERT INTO Tracks (Name, FileName) VALUES ('x', '/x.mp3')")
                Dim main = MainWindow()
                Dim clearedOnCancel As String = Nothing
                ' This action answers the next frmOptions shown and runs the whole session inside
                ' it; the answers queued below serve the dialogs it opens.
                AnswerWith(Sub(o As frmOptions)
                                    o.chkAutoDJ.Checked = True
                                    o.chkToolTips.Checked = False
                                    o.editAdminPW.Focus()
                                    o.editAdminPW.Text = "wrong"
                                    ' Leaving the password field asks for a retype; the first
                                    ' queued answer cancels it, and the field is expected to be
                                    ' cleared.
                                    o.chkAutoDJ.Focus()              ' leaving asks for the retype: Cancel
                                    clearedOnCancel = o.editAdminPW.Text
                                    o.editAdminPW.Focus()
                                    o.editAdminPW.Text = "secret"
                                    ' This time the retype prompt is answered with "secret" and
                                    ' OK, so the password stands.
                                    o.chkAutoDJ.Focus()              ' retyped and confirmed
                                    ' This opens a folder browser, which PickFolder answers with
                                    ' the new folder.
                                    o.btnAddNewLocation.PerformClick()
                                    o.btnApply.PerformClick()
                                    o.btnOK.PerformClick()
                                End Sub)
                ' Answers are consumed in the order the dialogs appear: retype Cancel, retype
                ' "secret", folder browser, then No to the rebuild question.
                Answer("Cancel")
                AnswerTyping("secret", "OK")
                Answers.Enqueue(Sub(f) PickFolder(f, folder))
                Answer("No")
                main.ShowOptionsToolStripMenuItem.PerformClick()
                Assert.Equal("", clearedOnCancel)
                ' Exactly these four rows are expected, in the order they were stored.
                Assert.Equal({"autodj=on", "tooltips=off", "adminpw=secret", "searchpath=" & folder}, Options())
                Assert.Contains("Would you like to rebuild the music database now?", Seen)

                ' Reopened, it shows what was stored; removing the folder and OK stores that too.
                Dim shown As String = Nothing
                AnswerWith(Sub(o As frmOptions)
                                    ' String.Join turns the Booleans into "True" or "False" and
                                    ' takes the first listed folder.
                                    shown = String.Join("|", o.chkAutoDJ.Checked, o.chkToolTips.Checked, o.editAdminPW.Text, o.lbFilePaths.Items(0))
                                    o.lbFilePaths.SelectedIndex = 0
                                    ' Removing the only folder and pressing OK should delete the
                                    ' searchpath row while keeping the other three.
                                    o.btnRemove.PerformClick()
                                    o.btnOK.PerformClick()
                                End Sub)
                Answer("No")
                ' Clearing Seen makes the next Contains prove that a new rebuild question was
                ' asked.
                Seen.Clear()
                main.ShowOptionsToolStripMenuItem.PerformClick()
                Assert.Equal("True|False|secret|" & folder, shown)
                Assert.Equal({"autodj=on", "tooltips=off", "adminpw=secret"}, Options())
                Assert.Contains("Would you like to rebuild the music database now?", Seen)
            End Sub)
    End Sub

    ' The main window takes the admin password back from every Options window (the menu's, which must hold
    ' the stored one even after Cancel, and the one opening by itself); it unlocks protected playlists.
    <Fact>
    Public Sub AdminPasswordReachesMainWindowFromEveryOptionsWindow()
        Run(Sub()
                ' The password is stored before the main window loads it.
                Sql("radiomachine", "UPDATE options SET [value] = 'secret' WHERE [option] = 'adminpw'")
                Sql("radiomachine", "INSERT INTO Tracks (Name, FileName) VALUES ('x', '/x.mp3')")
                Dim main = MainWindow()
                AnswerWith(Sub(o As frmOptions) o.btnCancel.PerformClick())
                main.ShowOptionsToolStripMenuItem.PerformClick()
                ' Even after Cancel, the main window holds the stored password.
                Assert.Equal("secret", AdminPW(main))
            End Sub)
        ' A password set in the Options window that opens by itself on an empty library.
        Run(Sub()
                ' This answer is queued before MainWindow, because on an empty library the Options
                ' window opens during startup.
                AnswerWith(Sub(o As frmOptions)
                          o.editAdminPW.Text = "new"
                          o.btnOK.PerformClick()
                      End Sub)
                Dim main = MainWindow()
                ' The check waits until frmOptions was seen and only the main window is left open.
                Assert.True(WaitFor(Function() Seen.Contains("frmOptions") AndAlso Application.OpenForms.Count = 1))
                Assert.Equal("new", AdminPW(main))
            End Sub)
    End Sub

    <Fact>
    Public Sub RefreshScansFoldersAndReplacesTracks()
        Run(Sub()
                Dim one = NewFolder("refresh1"), two = NewFolder("refresh2")
                ' The arguments are path, seconds, title, artist and album; two seconds shows as
                ' 0:02 below.
                MakeMp3(Path.Combine(one, "a.mp3"), 2, "Alpha", "Ann", "First")
                ' The file sits in a subfolder and has no title, so it tests both a recursive scan
                ' and the "[no tag]" display.
                MakeMp3(Path.Combine(one, "deep", "b.mp3"), 1, Nothing)
                MakeMp3(Path.Combine(two, "c.mp3"), 1, "Gamma", "Cy", "Third")
                ' A non-MP3 file, which must not be counted: three tracks are expected, not four.
                File.WriteAllText(Path.Combine(two, "notes.txt"), "not music")
                Sql("radiomachine", "INSERT INTO options ([option], [value]) VALUES ('searchpath', ?), ('searchpath', ?)", one, two)
                ' This old row must be replaced by the refresh, not kept.
                Sql("radiomachine", "INSERT INTO Tracks (Name, FileName) VALUES ('Old', '/old.mp3')")
                Dim main = MainWindow()
                main.RefreshMusicDatabaseToolStripMenuItem.PerformClick()
                Assert.Equal("3 Tracks Found.", main.Label5.Text)
                ' Each row is the first six columns joined with "|", sorted so the checks do not
                ' depend on scan order.
                Dim rows = main.lvMainList.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(6).Select(Function(s) s.Text))).OrderBy(Function(t) t).ToList
                Assert.Equal("Alpha|Ann|First|Rock|1999|0:02", rows(1))
                Assert.Equal("Gamma|Cy|Third|Rock|1999|0:01", rows(2))
                Assert.EndsWith("|[no tag]||||0:01", rows(0))
                ' Only file names are compared, since the stored paths are absolute; "old.mp3"
                ' must be gone.
                Assert.Equal({"a.mp3", "b.mp3", "c.mp3"}, Sql("radiomachine", "SELECT FileName FROM Tracks").Select(Function(f) Path.GetFileName(CStr(f))).OrderBy(Function(f) f))
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteFileRemovesItFromDiskTablesAndList()
        Run(Sub()
                Dim gone = MakeMp3(Path.Combine(NewFolder("delete"), "gone.mp3"), 1, "Gone")
                Dim kept = MakeMp3(Path.Combine(Dir, "data", "delete", "kept.mp3"), 1, "Kept")
                Sql("radiomachine", "INSERT INTO Tracks (Name, FileName) VALUES ('Gone', ?), ('Kept', ?)", gone, kept)
                ' The same two files also appear in tracks_1, under playlist 1.
                Sql("radiomachine", "INSERT INTO tracks_1 (Name, FileName, playlist) VALUES ('Gone', ?, 1), ('Kept', ?, 1)", gone, kept)
                Dim main = MainWindow()
                main.lvMainList.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Gone").Selected = True
                ' This menu item acts on the selected row, and the test expects file, table rows
                ' and list row all to go.
                main.ToolStripMenuItem3.PerformClick()
                Assert.False(File.Exists(gone))
                Assert.True(File.Exists(kept))
                Assert.Equal({"Kept"}, Sql("radiomachine", "SELECT Name FROM Tracks"))
                Assert.Equal({"Kept"}, Sql("radiomachine", "SELECT Name FROM tracks_1"))
                Assert.Equal({"Kept"}, main.lvMainList.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            End Sub)
    End Sub

End Class
