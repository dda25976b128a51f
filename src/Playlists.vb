' Keeps the playlist records of an Access database in memory and mirrors them to and from the
' controls of frmMain1. BuildDataset opens the shared connection and loads the playlists table,
' ordered by start time, into dsPlaylists. Most other methods read or write that table by row
' index, and those indexes match the list box positions that UpdatePickList fills in the same
' order. Edits are saved by taking GetChanges into dsTemp, passing it to the command-builder
' adapter and then accepting the changes. Track lists are read by joining tracks_playlists to
' union_tracks into two list views, and are saved by deleting a playlist's links and inserting one
' per custom list view row.
Option Explicit On

Imports System.Data.OleDb
Imports System.Windows.Forms

''' <summary>
''' Holds one connection and several shared datasets for the life of the instance. BuildDataset must
''' run before most other members, because they need the open connection and the filled table.
''' </summary>
Public Class Playlists

    ''' <summary>
    ''' The database file is looked up beside the running executable, so the application folder must
    ''' contain it.
    ''' </summary>
    Private DataPath As String = Application.StartupPath & "\radiomachine.mdb"

    ''' <summary>
    ''' One connection serves every command and adapter here. It is opened in BuildDataset and stays
    ''' open until FinishUp, which the data reader and the ExecuteNonQuery calls depend on.
    ''' </summary>
    Private Connection As OleDbConnection = New OleDbConnection("Data Source=""" & DataPath & """;Jet OLEDB:Engine Type=4;" & "Provider=""Microsoft.Jet.OLEDB.4.0"";")

    ''' <summary>
    ''' Ordering by start_time fixes the row order of dsPlaylists, and that order is what gives list
    ''' box index i and row i the same playlist.
    ''' </summary>
    Private Command As OleDbCommand = New OleDbCommand("SELECT [playlist_number],[playlist_name],[playlist_description]," & _
                                      "[auto_play],[start_time],[duration],[shuffle],[passwd]" & _
                                      " From playlists" & _
                                      " ORDER BY [playlists].[start_time]", _
                                      Connection)


    ''' <summary>
    ''' Rebuilt on each track list load because the playlist number is spliced into its SQL text.
    ''' </summary>
    Private CommandTP As OleDbCommand

    ''' <summary>
    ''' The in-memory playlists table. Tables(0) exists only after BuildDataset has filled it, so
    ''' methods that index it throw before then.
    ''' </summary>
    Private dsPlaylists As New DataSet

    ''' <summary>
    ''' Scratch set that receives GetChanges before each Update and is cleared afterwards.
    ''' </summary>
    Private dsTemp As New DataSet

    ''' <summary>
    ''' Scratch set that is filled and then emptied straight away on each custom list load.
    ''' </summary>
    Private dsTemp2 As New DataSet

    ''' <summary>
    ''' Shared by both list view loaders. Each loader clears it before refilling, so it holds the
    ''' tracks of whichever playlist was loaded last.
    ''' </summary>
    Private dsTracksPlaylists As New DataSet

    ''' <summary>
    ''' BuildDataset sets its SelectCommand to Command. CmdBuilder derives the insert, update and
    ''' delete commands for every Adapter.Update call here from that select.
    ''' </summary>
    Private Adapter As New OleDbDataAdapter

    Private AdapterTP As New OleDbDataAdapter

    ''' <summary>
    ''' BuildDataset sets square-bracket quoting so that generated statements wrap table and column
    ''' names in brackets.
    ''' </summary>
    Private CmdBuilder As New OleDbCommandBuilder(Adapter)
    Private CmdBuilderTP As New OleDbCommandBuilder(Adapter)

    ''' <summary>
    ''' Opens the connection if needed and reloads dsPlaylists. Clearing first stops rows from a
    ''' previous load from merging with the fresh ones. Any error is shown in a message box and the
    ''' method returns normally, so callers go on with whatever rows are present.
    ''' </summary>
    Public Sub BuildDataset()
        Adapter.SelectCommand = Command

        If CmdBuilder.QuotePrefix <> "[" Then
            CmdBuilder.QuotePrefix = "["
            CmdBuilder.QuoteSuffix = "]"
        End If

        Try
            ' Fill would open and close a closed connection by itself, but opening it here leaves
            ' it open for the readers and non-query commands elsewhere.
            If Connection.State = ConnectionState.Closed Then
                Connection.Open()
            End If
            dsPlaylists.Clear()
            Adapter.Fill(dsPlaylists)

            ' Filling and then clearing dsTemp leaves it holding the playlists table structure
            ' without rows.
            Adapter.Fill(dsTemp)
            dsTemp.Clear()

        Catch e As Exception
            MsgBox(e.ToString)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a playlist built from the form's fields under the next free number. It then reloads
    ''' dsPlaylists and saves the custom list view's tracks under that number.
    ''' </summary>
    Public Sub AddRow()
        ' Add a new row
        Dim MyStartTime As Date
        Dim startDate As Date
        Dim startHour As Date
        Dim startMinute As Date
        Dim PlaylistNumber As Integer
        Dim MyRow As DataRow

        ' One above the highest stored number, so an empty table gives 1.
        PlaylistNumber = MaxPlaylistNumber() + 1

        Dim year As Integer = frmMain1.DatePicker.Value.Year
        Dim month As Integer = frmMain1.DatePicker.Value.Month

        startDate = frmMain1.DatePicker.Value
        startHour = frmMain1.TimePicker.Value
        startMinute = frmMain1.TimePicker.Value


        ' Only the day from DatePicker and the hour and minute from TimePicker are used, and
        ' seconds are dropped. For example, the 14th in DatePicker and 18:45:30 in TimePicker give
        ' the 14th at 18:45:00.
        MyStartTime = DateSerial(year, month, startDate.Day)

        MyStartTime = MyStartTime.AddHours(startHour.Hour())
        MyStartTime = MyStartTime.AddMinutes(startMinute.Minute())

        Try
            MyRow = dsPlaylists.Tables(0).NewRow

            ' Specify values for each column of the row
            MyRow("playlist_number") = PlaylistNumber
            MyRow("playlist_name") = frmMain1.editPlaylistName.Text
            MyRow("playlist_description") = frmMain1.editDescription.Text
            MyRow("auto_play") = frmMain1.chkAutoPlay.Checked
            MyRow("start_time") = MyStartTime
            ' Duration is read from frmMain, while the other fields come from frmMain1.
            MyRow("duration") = frmMain.PlaylistDuration
            MyRow("shuffle") = frmMain1.chkShuffle.Checked()
            MyRow("passwd") = frmMain1.editPassword.Text()


            ' Add the row to the Rows collection of the DataTable
            dsPlaylists.Tables(0).Rows.Add(MyRow)

            ' Update the table
            dsTemp = dsPlaylists.GetChanges
            ' GetChanges holds only the newly added row, so Update sends a single insert.
            ' AcceptChanges then marks the row unchanged so that a later save does not insert it
            ' again.
            Adapter.Update(dsTemp)
            dsPlaylists.AcceptChanges()
            dsTemp.Clear()

        Catch e As Exception
            MsgBox(e.ToString)
        End Try
        ' Reloading returns the stored row in start time order, so its index may differ from the
        ' end position where it was added. UpdateCustomPlaylist then links the custom list view's
        ' tracks to the new number.
        BuildDataset()
        UpdateCustomPlaylist(PlaylistNumber)
    End Sub

    ''' <summary>
    ''' Shows row i of dsPlaylists in the editing controls and loads its tracks into the custom list
    ''' view. i must be a valid row index, and nothing happens when the table is empty.
    ''' </summary>
    Public Sub PositionChanged(ByVal i As Integer)

        If dsPlaylists.Tables(0).Rows.Count > 0 Then

            Dim MyStartTime As Date = CDate(dsPlaylists.Tables(0).Rows(i)("start_time"))

            ' Good programming practice is to check for DBNull.Values
            ' before trying to assign them to a variable or displaying
            ' them to a form, or just about anywhere else. If you perform
            ' operations on database columns that contain DBNull.Values
            ' your application will throw exceptions and you will not gain
            ' any information about the row.

            If IsDBNull(dsPlaylists.Tables(0).Rows(i)("playlist_description")) Then
                frmMain1.editDescription.Text = ""
            Else
                frmMain1.editDescription.Text = CStr(dsPlaylists.Tables(0).Rows(i)("playlist_description"))
            End If

            ' A null start time disables the pickers and leaves their previous values showing.
            If IsDBNull(dsPlaylists.Tables(0).Rows(i)("start_time")) Then
                frmMain1.DatePicker.Enabled = False
            Else
                frmMain1.DatePicker.Value = CDate(dsPlaylists.Tables(0).Rows(i)("start_time"))
            End If

            If IsDBNull(dsPlaylists.Tables(0).Rows(i)("start_time")) Then
                frmMain1.TimePicker.Enabled = False
            Else
                'display start time in the text field
                frmMain1.TimePicker.Value = MyStartTime
            End If

            If IsDBNull(dsPlaylists.Tables(0).Rows(i)("auto_play")) Then
                frmMain1.chkAutoPlay.Enabled = False
            Else
                frmMain1.chkAutoPlay.Checked = CBool(dsPlaylists.Tables(0).Rows(i)("auto_play"))
            End If

            If IsDBNull(dsPlaylists.Tables(0).Rows(i)("shuffle")) Then
                frmMain1.chkShuffle.Enabled = False
            Else
                frmMain1.chkShuffle.Checked = CBool(dsPlaylists.Tables(0).Rows(i)("shuffle"))
            End If


            ' The track list loads before the picker state is decided. The block below overrides
            ' the earlier disabling, enabling the pickers exactly when the auto-play box is
            ' checked.
            FillLVCustomPlaylist(CInt(dsPlaylists.Tables(0).Rows(i)("playlist_number")))
            If frmMain1.chkAutoPlay.Checked Then
                frmMain1.DatePicker.Enabled = True
                frmMain1.TimePicker.Enabled = True
            Else
                frmMain1.DatePicker.Enabled = False
                frmMain1.TimePicker.Enabled = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Copies the editing controls into row i, saves that row, and then rewrites the playlist's
    ''' track links from the custom list view. The name comes from list box item i, so the list box
    ''' must be in row order, and the password column is not touched here.
    ''' </summary>
    Public Sub UpdatePlaylists(ByVal i As Integer)

        Dim startDate As Date
        Dim startHour As Date
        Dim startMinute As Date

        Try

            dsPlaylists.Tables(0).Rows(i)("playlist_name") = frmMain1.lbPlaylists.Items(i)
            dsPlaylists.Tables(0).Rows(i)("playlist_description") = frmMain1.editDescription.Text
            dsPlaylists.Tables(0).Rows(i)("auto_play") = frmMain1.chkAutoPlay.Checked
            startDate = frmMain1.DatePicker.Value
            startHour = frmMain1.TimePicker.Value
            startMinute = frmMain1.TimePicker.Value
            Dim year As Integer = frmMain1.DatePicker.Value.Year
            Dim month As Integer = frmMain1.DatePicker.Value.Month
            ' Same date and time assembly as in AddRow: the day from DatePicker plus the hour and
            ' minute from TimePicker.
            dsPlaylists.Tables(0).Rows(i)("start_time") = DateSerial(year, month, startDate.Day).AddHours(startHour.Hour).AddMinutes(startMinute.Minute)
            dsPlaylists.Tables(0).Rows(i)("duration") = frmMain1.PlaylistDuration
            dsPlaylists.Tables(0).Rows(i)("shuffle") = frmMain1.chkShuffle.Checked
            dsTemp = dsPlaylists.GetChanges
            Adapter.Update(dsTemp)
            dsPlaylists.AcceptChanges()
            dsTemp.Clear()
        Catch e As Exception
            MsgBox(e.ToString)
        End Try
        ' Runs even when the save failed, so the track links are rewritten either way.
        UpdateCustomPlaylist(CInt(dsPlaylists.Tables(0).Rows(i)("playlist_number")))
    End Sub

   
    ''' <summary>
    ''' Rebuilds the playlist list box from dsPlaylists in row order, so item i matches row i. A
    ''' null name becomes an empty entry to keep the positions aligned.
    ''' </summary>
    Public Sub UpdatePickList()
        Dim i As Integer
        Try
            'Empty the listbox
            frmMain1.lbPlaylists.Items.Clear()

            'Fill the playlist listbox with names from dataset
            For i = 0 To dsPlaylists.Tables(0).Rows.Count - 1
                If IsDBNull(dsPlaylists.Tables(0).Rows(i)("playlist_name")) Then
                    frmMain1.lbPlaylists.Items.Add("")
                Else
                    frmMain1.lbPlaylists.Items.Add(dsPlaylists.Tables(0).Rows(i)("playlist_name"))
                End If
            Next
        Catch e As Exception
            MsgBox(e.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the tracks of playlist number i, in stored index order, into the custom list view and
    ''' then appends the drop target row. Rows come from tracks_playlists joined to union_tracks on
    ''' the file name, so a link whose file is absent from union_tracks is not shown.
    ''' </summary>
    Public Sub FillLVCustomPlaylist(ByVal i As Integer)

        Dim FileName As String = ""
        Dim track As String = ""
        Dim artist As String = ""
        Dim album As String = ""
        Dim genre As String = ""
        Dim year As String = ""
        Dim dur As Integer = 0

        CommandTP = New OleDbCommand()

        CommandTP.CommandText = "SELECT [Name],[Artist],[Album],[Genre],[RecordYear],[Time],[FileName]" & _
                                " FROM [tracks_playlists]" & _
                                " INNER JOIN [union_tracks]" & _
                                " ON [tracks_playlists].[Tracks] = [union_tracks].[FileName]" & _
                                " WHERE ([tracks_playlists].[Playlists]=(" & CStr(i) & "))" & _
                                "ORDER BY [tracks_playlists].[index]"

        CommandTP.Connection = Connection

        AdapterTP.SelectCommand = CommandTP

        If CmdBuilder.QuotePrefix <> "[" Then
            CmdBuilder.QuotePrefix = "["
            CmdBuilder.QuoteSuffix = "]"
        End If

        Try
            dsTracksPlaylists.Clear()
            AdapterTP.Fill(dsTracksPlaylists)

            AdapterTP.Fill(dsTemp2)
            dsTemp2.Clear()

        Catch e As Exception
            MsgBox(e.ToString)
        Finally
        End Try


        ' Paths are split at the backslash character to take the file name when a track has no
        ' title.
        Dim delim As Char = Chr(92)
        Dim removeMP3 As String = ".mp3"
        'empty the listbox
        frmMain1.lvCustomPlaylist.Items.Clear()
        frmMain1.lvCustomPlaylist.BeginUpdate()

        'fill the listview with playlist items from dataset
        Dim k As Integer
        ' Each null column becomes an empty string, or 0 for the duration, so every column below
        ' gets text.
        For k = 0 To dsTracksPlaylists.Tables(0).Rows.Count - 1
            ' Durations are whole seconds shown as minutes and zero-padded seconds, so 245 gives
            ' 4:05 and 59 gives 0:59.
            Dim timestring As String
            If Not IsDBNull(dsTracksPlaylists.Tables(0).Rows(k)(0)) Then track = CStr(dsTracksPlaylists.Tables(0).Rows(k)(0)) Else track = ""
            If Not IsDBNull(dsTracksPlaylists.Tables(0).Rows(k)(1)) Then artist = CStr(dsTracksPlaylists.Tables(0).Rows(k)(1)) Else artist = ""
            If Not IsDBNull(dsTracksPlaylists.Tables(0).Rows(k)(2)) Then album = CStr(dsTracksPlaylists.Tables(0).Rows(k)(2)) Else album = ""
            If Not IsDBNull(dsTracksPlaylists.Tables(0).Rows(k)(3)) Then genre = CStr(dsTracksPlaylists.Tables(0).Rows(k)(3)) Else genre = ""
            If Not IsDBNull(dsTracksPlaylists.Tables(0).Rows(k)(4)) Then year = CStr(dsTracksPlaylists.Tables(0).Rows(k)(4)) Else year = ""
            If Not IsDBNull(dsTracksPlaylists.Tables(0).Rows(k)(5)) Then dur = CInt(dsTracksPlaylists.Tables(0).Rows(k)(5)) Else dur = 0
            If Not IsDBNull(dsTracksPlaylists.Tables(0).Rows(k)(6)) Then FileName = CStr(dsTracksPlaylists.Tables(0).Rows(k)(6)) Else FileName = ""

            ' insert a name if track name is empty
            If track = "" Then
                Dim words As String()
                ' With no title, the last path segment stands in, minus a trailing .mp3 in any
                ' letter case, and the artist is marked as untagged. For example, Music\Song.MP3
                ' shows as Song.
                words = FileName.Split(delim)
                track = words(words.Length - 1)
                If track.EndsWith(removeMP3, StringComparison.OrdinalIgnoreCase) Then track = track.Remove(track.Length - removeMP3.Length)
                artist = "[no tag]"
            End If

            'put the duration in the correct format
            timestring = (dur \ 60).ToString & ":" & ((dur Mod 60).ToString.PadLeft(2, "0"c))

            'insert items to the listview
            Dim itemx As New ListViewItem(track)
            ' Sub-items run title, artist, album, genre, year, time and file name.
            ' UpdateCustomPlaylist and AddPlaylistDropTarget read the file name as SubItems(6).
            itemx.SubItems.Add(artist)
            itemx.SubItems.Add(album)
            itemx.SubItems.Add(genre)
            itemx.SubItems.Add(year)
            itemx.SubItems.Add(timestring)
            itemx.SubItems.Add(FileName) 'FileName or location of the track
            frmMain1.lvCustomPlaylist.Items.Add(itemx)
            ' Lets the window handle pending messages between rows while a long list loads.
            System.Windows.Forms.Application.DoEvents()
        Next k
        ' Added inside the BeginUpdate block so the marker row appears in the same repaint.
        AddPlaylistDropTarget()
        frmMain1.lvCustomPlaylist.EndUpdate()
        frmMain1.lvCustomPlaylist.Refresh()
    End Sub

    ''' <summary>
    ''' Replaces the stored track links of playlist number i with one link per row of the custom
    ''' list view, in list order. All existing links are deleted first, so an empty list view leaves
    ''' the playlist with no tracks, which RemovePlaylist relies on.
    ''' </summary>
    Public Sub UpdateCustomPlaylist(ByVal i As Integer)

        Dim dsWork As New DataSet

        Dim dsTemp3 As New DataSet

        Dim adapterX As New OleDbDataAdapter

        Dim cb As New OleDbCommandBuilder(adapterX)

        Dim commandX As New OleDbCommand

        Dim command2 As OleDbCommand

        commandX.Connection = Connection

        ' Filled after the delete, this select returns no rows and provides the structure for the
        ' rows added below.
        commandX.CommandText = _
        "SELECT [Tracks],[Playlists],[index]" & _
        " FROM [tracks_playlists]" & _
        " WHERE ([Playlists]= (" & CStr(i) & "))"

        adapterX.SelectCommand = commandX
        cb.QuotePrefix = "["
        cb.QuoteSuffix = "]"

        command2 = New OleDbCommand()
        command2.Connection = Connection
        command2.CommandText = "DELETE [Tracks],[Playlists] FROM [tracks_playlists] WHERE ([Playlists]= (" & CStr(i) & "))"

        Try
            ' Runs on the shared connection, which must already be open.
            command2.ExecuteNonQuery()
            System.Windows.Forms.Application.DoEvents()
        Catch e As Exception
            MsgBox(e.ToString)
        End Try

        ' Fill the dataset
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            adapterX.Fill(dsWork)

            adapterX.Fill(dsTemp3)
            dsTemp3.Clear()

            Dim MyRow As DataRow
            Dim index As Integer = 0
            ' Add a new row
            MyRow = dsWork.Tables(0).NewRow

            ' Each list view row adds a link that holds its file name from SubItems(6) and the
            ' playlist number.
            For index = 0 To frmMain1.lvCustomPlaylist.Items.Count - 1
                ' Specify values for each column of the row
                MyRow = dsWork.Tables(0).NewRow
                MyRow("Tracks") = frmMain1.lvCustomPlaylist.Items(index).SubItems(6).Text
                MyRow("Playlists") = i
                dsWork.Tables(0).Rows.Add(MyRow)
            Next

            ' All the rows are new, so Update sends them through the insert command that the
            ' builder generates from the select.
            adapterX.UpdateCommand = cb.GetUpdateCommand()

            adapterX.Update(dsWork.Tables(0))

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Catch e As Exception
            MsgBox(e.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the playlist names in row order. ReDim s(count) makes count + 1 slots, so the last
    ''' slot stays Nothing, as does the slot of any row with a null name. An error before the ReDim
    ''' returns the empty array.
    ''' </summary>
    Public Function GetMenuItems() As String()

        Dim count As Integer
        Dim index As Integer

        Dim s(-1) As String
        Try

            count = dsPlaylists.Tables(0).Rows.Count
            ReDim s(count)

            For index = 0 To count - 1
                If Not IsDBNull(dsPlaylists.Tables(0).Rows(index)("playlist_name")) Then


                    s(index) = CStr(dsPlaylists.Tables(0).Rows(index)("playlist_name"))
                End If

            Next
            GetMenuItems = s
        Catch e As Exception
            MsgBox(e.ToString)
            GetMenuItems = s
        End Try
    End Function

    ''' <summary>
    ''' Loads playlist row i into the main list view, honouring its shuffle flag, and returns its
    ''' settings. With an empty table it returns a default Playlist and leaves the list view alone.
    ''' </summary>
    Public Function SelectPlaylist(ByVal i As Integer) As Playlist
        Dim thisPlaylist As New Playlist
        If dsPlaylists.Tables(0).Rows.Count > 0 Then
            'update the listview with items from this playlist
            Me.FillLVMainList(CInt(dsPlaylists.Tables(0).Rows(i)("playlist_number")), CBool(dsPlaylists.Tables(0).Rows(i)("shuffle")))

            thisPlaylist.Number = CInt(dsPlaylists.Tables(0).Rows(i)("playlist_number"))
            thisPlaylist.Name = CStr(dsPlaylists.Tables(0).Rows(i)("playlist_name"))
            thisPlaylist.AutoPlay = CBool(dsPlaylists.Tables(0).Rows(i)("auto_play"))
            thisPlaylist.StartTime = CDate(dsPlaylists.Tables(0).Rows(i)("start_time"))
            thisPlaylist.Duration = CInt(dsPlaylists.Tables(0).Rows(i)("duration"))
            thisPlaylist.Shuffle = CBool(dsPlaylists.Tables(0).Rows(i)("shuffle"))

            Return thisPlaylist
        Else
            Return thisPlaylist
        End If
    End Function


    ''' <summary>
    ''' Loads the tracks of playlist number i into the main list view in stored order. It uses the
    ''' same query and row formatting as FillLVCustomPlaylist but adds no drop target row.
    ''' </summary>
    Public Sub FillLVMainList(ByVal i As Integer, ByVal Shuffle As Boolean)

        Dim FileName As String = ""
        Dim track As String = ""
        Dim artist As String = ""
        Dim album As String = ""
        Dim genre As String = ""
        Dim year As String = ""
        Dim dur As Integer = 0

        CommandTP = New OleDbCommand()

        CommandTP.CommandText = _
            "SELECT [Name],[Artist],[Album],[Genre],[RecordYear],[Time],[FileName]" & _
            " FROM [tracks_playlists]" & _
            " INNER JOIN [union_tracks]" & _
            " ON [tracks_playlists].[Tracks] = [union_tracks].[FileName]" & _
            " WHERE ([tracks_playlists].[Playlists]=(" & CStr(i) & "))" & _
            "ORDER BY [tracks_playlists].[index]"

        CommandTP.Connection = Connection

        AdapterTP.SelectCommand = CommandTP

        If CmdBuilder.QuotePrefix <> "[" Then
            CmdBuilder.QuotePrefix = "["
            CmdBuilder.QuoteSuffix = "]"
        End If

        Try
            dsTracksPlaylists.Clear()
            AdapterTP.Fill(dsTracksPlaylists)

        Catch e As Exception
            MsgBox(e.ToString)
        Finally
        End Try


        Dim delim As Char = Chr(92)
        Dim removeMP3 As String = ".mp3"
        'empty the listbox
        frmMain1.lvMainList.Items.Clear()
        frmMain1.lvMainList.BeginUpdate()
        ' Clearing the sort mode and sorter before adding keeps the items in the query's index
        ' order. Without this, a sorter left from an earlier shuffled load would reorder them.
        frmMain1.lvMainList.Sorting = SortOrder.None
        frmMain1.lvMainList.ListViewItemSorter = Nothing


        'fill the listview with playlist items from dataset
        Dim k As Integer
        For k = 0 To dsTracksPlaylists.Tables(0).Rows.Count - 1

            Dim timestring As String

            If Not IsDBNull(dsTracksPlaylists.Tables(0).Rows(k)(0)) Then track = CStr(dsTracksPlaylists.Tables(0).Rows(k)(0)) Else track = ""
            If Not IsDBNull(dsTracksPlaylists.Tables(0).Rows(k)(1)) Then artist = CStr(dsTracksPlaylists.Tables(0).Rows(k)(1)) Else artist = ""
            If Not IsDBNull(dsTracksPlaylists.Tables(0).Rows(k)(2)) Then album = CStr(dsTracksPlaylists.Tables(0).Rows(k)(2)) Else album = ""
            If Not IsDBNull(dsTracksPlaylists.Tables(0).Rows(k)(3)) Then genre = CStr(dsTracksPlaylists.Tables(0).Rows(k)(3)) Else genre = ""
            If Not IsDBNull(dsTracksPlaylists.Tables(0).Rows(k)(4)) Then year = CStr(dsTracksPlaylists.Tables(0).Rows(k)(4)) Else year = ""
            If Not IsDBNull(dsTracksPlaylists.Tables(0).Rows(k)(5)) Then dur = CInt(dsTracksPlaylists.Tables(0).Rows(k)(5)) Else dur = 0
            If Not IsDBNull(dsTracksPlaylists.Tables(0).Rows(k)(6)) Then FileName = CStr(dsTracksPlaylists.Tables(0).Rows(k)(6)) Else FileName = ""

            ' insert a name if track name is empty
            If track = "" Then
                Dim words As String()
                words = FileName.Split(delim)
                track = words(words.Length - 1)
                If track.EndsWith(removeMP3, StringComparison.OrdinalIgnoreCase) Then track = track.Remove(track.Length - removeMP3.Length)
                artist = "[no tag]"
            End If

            'put the duration in the correct format
            timestring = (dur \ 60).ToString & ":" & ((dur Mod 60).ToString.PadLeft(2, "0"c))

            'insert items to the listview
            Dim item As New ListViewItem(track)
            item.SubItems.Add(artist)
            item.SubItems.Add(album)
            item.SubItems.Add(genre)
            item.SubItems.Add(year)
            item.SubItems.Add(timestring)
            item.SubItems.Add(FileName) 'FileName or location of the track
            frmMain1.lvMainList.Items.Add(item)
            System.Windows.Forms.Application.DoEvents()
        Next k
        frmMain1.lvMainList.EndUpdate()

        'sort the listview only if shuffle is true
        If Shuffle Then
            ' When Shuffle is set, the loaded items are sorted with ListViewItemComparer on column
            ' 0, and the title header says so.
            frmMain1.lvMainList.ListViewItemSorter = New ListViewItemComparer(0)
            frmMain1.lvMainList.Sort()
            frmMain1.lvMainList.Columns(0).Text = "(Sorted by) Title"
        Else
            frmMain1.lvMainList.Columns(0).Text = "Title"
        End If
        ' Headers are reset on each load because column 0's text changes with the shuffle flag.
        frmMain1.lvMainList.Columns(1).Text = "Artist"
        frmMain1.lvMainList.Columns(2).Text = "Album"
        frmMain1.lvMainList.Columns(3).Text = "Genre"
        frmMain1.lvMainList.Columns(4).Text = "Year"
        frmMain1.lvMainList.Columns(5).Text = "Time"


        frmMain1.lvMainList.Refresh()
    End Sub

    ''' <summary>
    ''' Appends an empty row whose seventh column holds the [DropTarget] marker, unless the last row
    ''' already has it, so repeated calls keep a single marker at the end.
    ''' </summary>
    Public Sub AddPlaylistDropTarget()
        If frmMain1.lvCustomPlaylist.Items.Count > 0 Then
            If frmMain1.lvCustomPlaylist.Items(frmMain1.lvCustomPlaylist.Items.Count - 1).SubItems(6).Text = "[DropTarget]" Then
                Exit Sub
            End If
        End If
        Dim itemx As New System.Windows.Forms.ListViewItem("")
        itemx.SubItems.Add("")
        itemx.SubItems.Add("")
        itemx.SubItems.Add("")
        itemx.SubItems.Add("")
        itemx.SubItems.Add("")
        itemx.SubItems.Add("[DropTarget]")
        frmMain1.lvCustomPlaylist.Items.Add(itemx)
    End Sub

    ''' <summary>
    ''' Deletes playlist row i from the database along with its track links and its tracks_1 rows.
    ''' dsPlaylists still holds the row until BuildDataset reloads it.
    ''' </summary>
    Public Sub RemovePlaylist(ByVal i As Integer)

        If dsPlaylists.Tables(0).Rows.Count > 0 Then
            Dim PlaylistNumber As Integer = CInt(dsPlaylists.Tables(0).Rows(i)("playlist_number"))

            'Clear the custom playlist (this removes the playlist tracks from the tracks_playlists table)
            frmMain1.lvCustomPlaylist.Items.Clear()
            ' The list view was just cleared, so this deletes every link for the playlist and
            ' inserts none.
            UpdateCustomPlaylist(PlaylistNumber)

            'Remove the playlist from the playlists table
            Dim command3 As OleDbCommand = New OleDbCommand
            command3.Connection = Connection

            command3.CommandText = "DELETE * From playlists WHERE [playlist_number] = " & CStr(PlaylistNumber)

            Try
                command3.ExecuteNonQuery()
                System.Windows.Forms.Application.DoEvents()
            Catch e As Exception
                MsgBox(e.ToString)
            End Try

            'remove this playlist's added files from tracks_1
            command3.CommandText = "DELETE * From tracks_1 WHERE [playlist] = " & CStr(PlaylistNumber)

            ' Each delete has its own error handling, so a failure in one does not stop the next.
            Try
                command3.ExecuteNonQuery()
                System.Windows.Forms.Application.DoEvents()
            Catch e As Exception
                MsgBox(e.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the playlist number of the row selected in the list box, or 0 when the table is
    ''' empty. It relies on list box positions matching row order.
    ''' </summary>
    Public Function PlaylistNumber() As Integer
        If dsPlaylists.Tables(0).Rows.Count > 0 Then
            PlaylistNumber = CInt(dsPlaylists.Tables(0).Rows(frmMain1.lbPlaylists.SelectedIndex)("playlist_number"))
        End If
    End Function

    ''' <summary>
    ''' Returns the highest stored playlist number, or 0 without querying when dsPlaylists has no
    ''' rows. The reader walks the numbers in ascending order, so the last value read is the
    ''' largest: stored 1, 4 and 7 give 7.
    ''' </summary>
    Public Function MaxPlaylistNumber() As Integer
        Dim PlaylistNumber As Integer = 0
        If dsPlaylists.Tables(0).Rows.Count > 0 Then
            Dim command As OleDbCommand = New OleDbCommand("SELECT [playlist_number]" & _
                " FROM playlists" & _
                " ORDER BY [playlists].[playlist_number]", _
                Connection)

            Dim thisDataReader As OleDbDataReader = command.ExecuteReader
            While thisDataReader.Read()
                PlaylistNumber = CInt(thisDataReader.Item(0))
            End While
            thisDataReader.Close()

        End If
        MaxPlaylistNumber = PlaylistNumber
    End Function

    ''' <summary>
    ''' Returns the first row, in start time order, whose auto-play is on and whose duration is
    ''' above zero. If no row qualifies, the loop ends on the last row, so the result holds that
    ''' row's values. An empty table gives a default Playlist.
    ''' </summary>
    Public Function NextPlaylist() As Playlist
        Dim nextUpPlaylist As New Playlist
        Dim index As Integer
        If dsPlaylists.Tables(0).Rows.Count > 0 Then
            ' Get the next playlist with autoplay on
            For index = 0 To dsPlaylists.Tables(0).Rows.Count - 1
                nextUpPlaylist.Number = CInt(dsPlaylists.Tables(0).Rows(index)("playlist_number"))
                nextUpPlaylist.Name = CStr(dsPlaylists.Tables(0).Rows(index)("playlist_name"))
                nextUpPlaylist.AutoPlay = CBool(dsPlaylists.Tables(0).Rows(index)("auto_play"))
                nextUpPlaylist.StartTime = CDate(dsPlaylists.Tables(0).Rows(index)("start_time"))
                nextUpPlaylist.Duration = CInt(dsPlaylists.Tables(0).Rows(index)("duration"))
                nextUpPlaylist.Shuffle = CBool(dsPlaylists.Tables(0).Rows(index)("shuffle"))
                If nextUpPlaylist.AutoPlay And nextUpPlaylist.Duration > 0 Then
                    Exit For
                End If
            Next

        End If
        Return nextUpPlaylist
    End Function

    ''' <summary>
    ''' Accepts any time when AutoStart is off. Otherwise it rejects, with a message, a time earlier
    ''' than now or one that matches another auto-play row on weekday, hour and minute. The row at
    ''' index is skipped so a playlist does not clash with itself. For example, an auto-play row at
    ''' Tuesday 09:30 blocks Tuesday 09:30 in any week for every other row.
    ''' </summary>
    Public Function ValidateStartTimes(ByVal NewStartTime As Date, ByVal AutoStart As Boolean, ByVal index As Integer) As Boolean

        If AutoStart Then
            'check if start time is valid

            Dim AutoPlay As Boolean
            Dim PlaylistStartTime As Date
            Dim i As Integer

            ' does the new start day and hour conflict with any existing playlist start day and hour?
            If dsPlaylists.Tables(0).Rows.Count > 0 Then

                For i = 0 To dsPlaylists.Tables(0).Rows.Count - 1
                    PlaylistStartTime = CDate(dsPlaylists.Tables(0).Rows(i)("start_time"))
                    AutoPlay = CBool(dsPlaylists.Tables(0).Rows(i)("auto_play"))


                    If AutoPlay AndAlso PlaylistStartTime.DayOfWeek = NewStartTime.DayOfWeek And _
                                 PlaylistStartTime.Hour = NewStartTime.Hour And _
                                 PlaylistStartTime.Minute = NewStartTime.Minute AndAlso _
                                 i <> index Then

                        ' Yes, it conflicts with the playlist named here
                        MsgBox("The playlist start day and hour is the same as playlist: " & dsPlaylists.Tables(0).Rows(i)("playlist_name") & _
                               vbCr & _
                               "     Please choose another day or time.")
                        Return False
                    End If


                Next

            End If

            ' is the new start time in the past?
            If NewStartTime < Now() Then

                ' Yes, it is
                MsgBox("The playlist start time is in the past." & vbCr & _
                        "     Please choose a later start time.")
                Return False
            End If


        End If

        Return True

    End Function


    ''' <summary>
    ''' Returns True at once when the row has no password, with null counting as none. Otherwise it
    ''' shows frmCheckPassword with the stored and admin passwords and returns True only if the
    ''' dialog closes with OK.
    ''' </summary>
    Public Function CheckPassword(ByVal index As Integer, ByVal AdminPassword As String) As Boolean
        Dim DBPassword As String
        Dim result As frmCheckPassword


        ' set the playlist password (if none is set retrieve empty string)
        If IsDBNull(dsPlaylists.Tables(0).Rows(index)("passwd")) Then
            DBPassword = ""
        Else
            DBPassword = CStr(dsPlaylists.Tables(0).Rows(index)("passwd"))
        End If


        ' is there a password for this playlist ?
        If DBPassword.Length = 0 Then

            ' No
            CheckPassword = True

        Else

            ' Yes - display the password dialog

            result = New frmCheckPassword(AdminPassword)

            result.DBPassword = DBPassword
            result.Message = CStr("Playlist: " & dsPlaylists.Tables(0).Rows(index)("playlist_name") & " is protected by a password.")
            result.ShowDialog()

            If result.DialogResult = DialogResult.OK Then
                CheckPassword = True
            Else
                CheckPassword = False
            End If

        End If

    End Function

    ''' <summary>
    ''' Sets and saves the start time of the first row whose number matches. The new time is not
    ''' checked here.
    ''' </summary>
    Public Sub ResetPlaylistStartTime(ByVal PlayListNumber As Integer, ByVal NewStartTime As Date)

        Dim index As Integer
        ' Sets the start time of the playlist with this number, such as to the next week once it
        ' has started.

        If dsPlaylists.Tables(0).Rows.Count > 0 Then

            For index = 0 To dsPlaylists.Tables(0).Rows.Count - 1
                If PlayListNumber = CInt(dsPlaylists.Tables(0).Rows(index)("playlist_number")) Then
                    dsPlaylists.Tables(0).Rows(index)("start_time") = NewStartTime
                    Exit For
                End If
            Next

            ' Update the Database
            Try
                dsTemp = dsPlaylists.GetChanges
                Adapter.Update(dsTemp)
                dsPlaylists.AcceptChanges()
                dsTemp.Clear()
            Catch e As Exception
                MsgBox(e.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Moves each start time that has already passed to the next date with the same weekday,
    ''' keeping its hour and minute. All changes are then saved in one update.
    ''' </summary>
    Public Sub ResetAllPlaylistStartTimes()

        ' If the playlist "start time" has already elapsed we need to reset its start time to the
        ' next week.

        Dim NewStartTime As Date
        Dim TimeDiff As Integer
        Dim index As Integer
        Dim startTime As Date
        Dim thisDateTime As Date = Now()

        If dsPlaylists.Tables(0).Rows.Count > 0 Then

            For index = 0 To dsPlaylists.Tables(0).Rows.Count - 1
                startTime = CDate(dsPlaylists.Tables(0).Rows(index)("start_time"))
                If thisDateTime > startTime Then
                    ' The gap in days from today's weekday to the start weekday, kept within 1 to
                    ' 7. For a Monday start checked on a Wednesday, 1 - 3 = -2 becomes 5, giving
                    ' next Monday, and the same weekday gives 0, which becomes 7.
                    TimeDiff = CInt(startTime.DayOfWeek()) - CInt(thisDateTime.DayOfWeek())
                    If TimeDiff < 1 Then TimeDiff += 7
                    ' DateSerial carries a day past the month's end into the next month. For
                    ' example, the 28th plus 5 in a 30-day month lands on the 3rd of the next
                    ' month.
                    NewStartTime = DateSerial(thisDateTime.Year(), thisDateTime.Month(), Now.Day + TimeDiff).AddHours(startTime.Hour).AddMinutes(startTime.Minute)

                    dsPlaylists.Tables(0).Rows(index)("start_time") = NewStartTime
                End If
            Next

            ' Update the Database
            If dsPlaylists.HasChanges Then
                Try
                    dsTemp = dsPlaylists.GetChanges
                    Adapter.Update(dsTemp)
                    dsPlaylists.AcceptChanges()
                    dsTemp.Clear()
                Catch e As Exception
                    MsgBox(e.ToString)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns shuffle on for the first row with this number and saves it.
    ''' </summary>
    Public Sub ResetShuffle(ByVal PlaylistNumber As Integer)

        Dim index As Integer

        ' Sets the playlist's shuffle to true

        If dsPlaylists.Tables(0).Rows.Count > 0 Then

            For index = 0 To dsPlaylists.Tables(0).Rows.Count - 1
                If PlaylistNumber = CInt(dsPlaylists.Tables(0).Rows(index)("playlist_number")) Then
                    dsPlaylists.Tables(0).Rows(index)("shuffle") = True
                    Exit For
                End If
            Next

            ' Update the Database
            Try
                dsTemp = dsPlaylists.GetChanges
                Adapter.Update(dsTemp)
                dsPlaylists.AcceptChanges()
                dsTemp.Clear()
            Catch e As Exception
                MsgBox(e.ToString)
            End Try
        End If
    End Sub

    Public Function GetPlaylistCount() As Integer
        GetPlaylistCount = dsPlaylists.Tables(0).Rows.Count
    End Function


    ''' <summary>
    ''' Works like SelectPlaylist but loads no list view, and it reads null names and descriptions
    ''' as empty strings.
    ''' </summary>
    Public Function GetPlaylist(ByVal i As Integer) As Playlist

        Dim NullValue As System.DBNull = System.DBNull.Value
        Dim thisPlaylist As New Playlist

        If dsPlaylists.Tables(0).Rows.Count > 0 Then

            thisPlaylist.Number = CInt(dsPlaylists.Tables(0).Rows(i)("playlist_number"))

            If NullValue.Equals(dsPlaylists.Tables(0).Rows(i)("playlist_name")) Then
                thisPlaylist.Name = ""
            Else
                thisPlaylist.Name = CStr(dsPlaylists.Tables(0).Rows(i)("playlist_name"))
            End If

            thisPlaylist.AutoPlay = CBool(dsPlaylists.Tables(0).Rows(i)("auto_play"))

            thisPlaylist.StartTime = CDate(dsPlaylists.Tables(0).Rows(i)("start_time"))

            thisPlaylist.Duration = CInt(dsPlaylists.Tables(0).Rows(i)("duration"))

            thisPlaylist.Shuffle = CBool(dsPlaylists.Tables(0).Rows(i)("shuffle"))

            If NullValue.Equals(dsPlaylists.Tables(0).Rows(i)("playlist_description")) Then
                thisPlaylist.Description = ""
            Else
                thisPlaylist.Description = CStr(dsPlaylists.Tables(0).Rows(i)("playlist_description"))
            End If

            GetPlaylist = thisPlaylist
        Else
            GetPlaylist = thisPlaylist
        End If

    End Function

    ''' <summary>
    ''' Returns the row index of the given playlist number. When no row matches, the loop ends at
    ''' Rows.Count, so with three rows an unknown number gives 3. With no rows the result is 0.
    ''' </summary>
    Public Function GetIndex(ByVal PlaylistNumber As Integer) As Integer
        If dsPlaylists.Tables(0).Rows.Count > 0 Then
            Dim ind As Integer
            For ind = 0 To dsPlaylists.Tables(0).Rows.Count - 1
                If PlaylistNumber = dsPlaylists.Tables(0).Rows(ind)("playlist_number") Then
                    Exit For
                End If
            Next
            GetIndex = ind
        End If
    End Function

    ''' <summary>
    ''' Closes the shared connection and drops the dataset references, after which methods that
    ''' index dsPlaylists can no longer be used.
    ''' </summary>
    Public Sub FinishUp()

        ' Close the database connection
        If Connection.State = ConnectionState.Open Then
            Connection.Close()
        End If
        If dsPlaylists IsNot Nothing Then
            dsPlaylists = Nothing
        End If

        If dsTemp IsNot Nothing Then
            dsTemp = Nothing
        End If
        Finalize()
    End Sub

End Class
