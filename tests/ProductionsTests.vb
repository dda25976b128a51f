' Productions editor: File > Productions behind the admin password.
Public Class ProductionsTests

    ''' <summary>
    ''' Reads one column of the Productions table as strings, sorted by Name so every expected
    ''' sequence below is alphabetical; the column name is pasted into the brackets, so it only
    ''' takes the fixed names used here.
    ''' </summary>
    Private Function Rows(ByVal column As String) As IEnumerable(Of String)
        Return Sql("radiomachine", "SELECT [" & column & "] FROM Productions ORDER BY [Name]").Select(Function(v) CStr(v))
    End Function

    <Fact>
    Public Sub PasswordOpensEditorThatAddsEditsDeletesAndButtonsFollow()
        Run(Sub()
                Dim folder = NewFolder("prod")
                Dim idFile = MakeMp3(Path.Combine(folder, "id.mp3"), 1, "id")
                Sql("radiomachine", "UPDATE options SET value = 'secret' WHERE option = 'adminpw'")
                Sql("radiomachine", "INSERT INTO Tracks (Name, FileName) VALUES ('Song', '/song.mp3')")
                ' Morning ID takes the real MP3 through the ? parameter; "Acme" and "acme" differ
                ' only in case, and the editor is expected to list them as one advertiser.
                Sql("radiomachine", "INSERT INTO Productions (Name, Type, Advertiser, FileName) VALUES ('Morning ID', 'Station_ID', '', ?), ('Old Trailer', 'Trailer', '', '/t.mp3'), ('A1', 'Commercial', 'Acme', '/a1.mp3'), ('A2', 'Commercial', 'acme', '/a2.mp3'), ('B1', 'Commercial', 'Bolt', '/b1.mp3')", idFile)
                Dim main = MainWindow()
                ' This Cancel answers the first password dialog, so that dialog is the only one
                ' seen and the editor never opens.
                Answer("Cancel")
                main.ProductionsToolStripMenuItem.PerformClick()
                Assert.Equal({"frmProductionPassword"}, Seen)

                Dim stayedOpen As Boolean
                ' Queued answers are used in the order the dialogs appear: this password dialog,
                ' then the mismatch message raised by the wrong password (answered with OK), then
                ' the editor itself.
                AnswerWith(Of frmProductionPassword)(Sub(f)
                                                    f.editPassword.Text = "wrong"
                                                    f.btnOK.PerformClick()
                                                    ' This is read after the mismatch message has been
                                                    ' dismissed, and shows that a wrong password leaves
                                                    ' the dialog open for another try.
                                                    stayedOpen = f.Visible
                                                    f.editPassword.Text = "secret"
                                                    f.btnOK.PerformClick()
                                                End Sub)
                Answer("OK")
                AnswerWith(Of Productions)(Sub(p)
                                          Assert.Equal({"A1", "A2", "B1", "Morning ID", "Old Trailer"}, p.lvProductions.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                          Assert.Equal({"Acme", "Bolt"}, p.cboAdvertiser.Items.Cast(Of String).OrderBy(Function(a) a))
                                          ' Index 3 of the sorted list is Morning ID; selecting it
                                          ' loads its fields into the editor.
                                          p.lvProductions.Items(3).Selected = True
                                          Assert.Equal({"Morning ID", "Station_ID", "", idFile}, {p.editName.Text, p.cboType.Text, p.cboAdvertiser.Text, p.editFileName.Text})
                                          ' Add clears the fields for a new entry, so the
                                          ' following Update inserts Noon ID instead of changing
                                          ' Morning ID.
                                          p.btnAdd.PerformClick()
                                          p.editName.Text = "Noon ID"
                                          p.cboType.SelectedItem = "Station_ID"
                                          p.editFileName.Text = idFile
                                          p.btnUpdate.PerformClick()
                                          ' With an existing row selected, Update renames that row
                                          ' in place.
                                          p.lvProductions.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Morning ID").Selected = True
                                          p.editName.Text = "Dawn ID"
                                          p.btnUpdate.PerformClick()
                                          ' The list is now A1, A2, B1, Dawn ID, Noon ID, Old
                                          ' Trailer, so index 5 is Old Trailer; after this last
                                          ' entry is deleted, the editor shows the entry above it.
                                          p.lvProductions.Items(5).Selected = True
                                          Assert.Equal("Old Trailer", p.editName.Text)
                                          p.btnDelete.PerformClick()
                                          Assert.Equal("Noon ID", p.editName.Text)
                                          p.btnClose.PerformClick()
                                      End Sub)
                ' This click runs every answer queued above.
                main.ProductionsToolStripMenuItem.PerformClick()
                Assert.True(stayedOpen)
                Assert.Equal({"frmProductionPassword", "frmProductionPassword", "The Passwords do not match.", "Productions"}, Seen)
                Assert.Equal({"A1", "A2", "B1", "Dawn ID", "Noon ID"}, Rows("Name"))
                ' The main window shows a button for each Station_ID production, so it carries the
                ' added and the renamed one.
                Assert.Equal({"Dawn ID", "Noon ID"}, AllControls(main).OfType(Of Button).Where(Function(b) b.Text.EndsWith(" ID")).Select(Function(b) b.Text).OrderBy(Function(t) t))
                ' With no password to be read from the options, an empty one does not open the editor.
                Sql("radiomachine", "DELETE FROM options")
                AnswerWith(Of frmProductionPassword)(Sub(f)
                                                    f.btnOK.PerformClick()
                                                    f.btnCancel.PerformClick()
                                                End Sub)
                ' No answers are left in the queue after these steps, so the mismatch message gets
                ' its first button before Cancel closes the dialog.
                main.ProductionsToolStripMenuItem.PerformClick()
                Assert.Equal("The Passwords do not match.", Seen.Last)
            End Sub)
    End Sub

    <Fact>
    Public Sub EditorChecksFieldsBrowsesAndAsksToSaveOnClose()
        Run(Sub()
                Dim folder = NewFolder("prod")
                Dim wav = MakeWav(Path.Combine(folder, "Zap.WAV"), 0.5)
                Dim p As New Productions ' on an empty table it opens ready for a new entry
                p.Show()
                Pump(100)
                Answers.Enqueue(Sub(f) ' the open-file dialog: its folder, then the file name typed, each with Open
                                    ' The file-name box is the first combo box with no text;
                                    ' typing the folder and pressing Open moves into that folder,
                                    ' then typing the name picks the file.
                                    Dim name = AllControls(f).OfType(Of ComboBox).First(Function(c) c.Text = "")
                                    For Each typed In {folder, "Zap.WAV"}
                                        name.Text = typed
                                        Click(f, "Open")
                                    Next
                                End Sub)
                p.btnBrowse.PerformClick()
                ' The name field takes the file name without its extension.
                Assert.Equal({"Zap", wav}, {p.editName.Text, p.editFileName.Text})
                ' Cleared so that Seen holds only the validation messages from the Updates below.
                Seen.Clear()
                ' Each Update from here fails one check in turn: no name, no file, no type,
                ' Commercial without an advertiser, then Sound_FX with an MP3; each message gets
                ' its first button because no answers are queued.
                p.editName.Text = ""
                p.btnUpdate.PerformClick()
                p.editName.Text = "Zap"
                p.editFileName.Text = ""
                p.btnUpdate.PerformClick()
                p.editFileName.Text = "/zap.mp3"
                p.btnUpdate.PerformClick()
                p.cboType.SelectedItem = "Commercial"
                p.btnUpdate.PerformClick()
                p.cboType.SelectedItem = "Sound_FX"
                p.btnUpdate.PerformClick()
                ' The upper-case .WAV passes the sound-effect check, so this Update saves the only
                ' row.
                p.editFileName.Text = wav
                p.btnUpdate.PerformClick()
                ' Only the text before a carriage return is compared, so any further lines of a
                ' message are ignored.
                Assert.Equal({"You forgot to put something in the 'Name' field.", "You forgot choose a file.", "You forgot to choose a type.",
                              "You forgot to put something in the 'Advertiser' field.", "Only .wav files can be used as sound effects"}, Seen.Select(Function(t) t.Split(ChrW(13))(0)))
                Assert.Equal({"Zap", "Sound_FX", wav}, {Rows("Name").Single, Rows("Type").Single, Rows("FileName").Single})
                p.editName.Text = "Changed"
                Answer("Yes")
                ' Closing with an unsaved edit asks whether to save, and Yes writes the change
                ' before the window goes.
                p.Close()
                Assert.Equal("Do you want to save any changes?", Seen.Last)
                Assert.Equal("Changed", Rows("Name").Single)
            End Sub)
    End Sub

End Class
