' Start: the real main window as My.Application joins it.
Public Class StartTests

    <Fact>
    Public Sub EmptyLibraryOpensMainWindowAndOptions()
        Run(Sub()
                Dim main = MainWindow()
                Assert.True(main.Visible)
                ' With no tracks in the database, the count label reads zero.
                Assert.Equal("0 Tracks Found.", main.Label5.Text)
                ' The default instance shown here is the same form the program keeps in
                ' GlobalForms.frmMain1.
                Assert.Same(main, GlobalForms.frmMain1)
                ' The options dialog comes up after the window is shown, so messages are pumped
                ' until the answering timer has recorded it.
                Assert.True(WaitFor(Function() Seen.Contains("frmOptions")))
            End Sub)
    End Sub

    <Fact>
    Public Sub LibraryFillsMainList()
        Run(Sub()
                Sql("radiomachine", "INSERT INTO Tracks (Name, Artist, Album, Genre, RecordYear, Time, FileName) VALUES ('Alpha', 'A', 'X', 'Rock', '1999', 185, '/a.mp3'), ('Beta', 'B', 'Y', 'Pop', '2001', 60, '/b.mp3')")
                Dim main = MainWindow()
                Assert.Equal("2 Tracks Found.", main.Label5.Text)
                ' The names are sorted here, so the test does not depend on the list's own order.
                Assert.Equal({"Alpha", "Beta"}, main.lvMainList.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t))
            End Sub)
    End Sub

End Class
