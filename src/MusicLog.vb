Imports System.Data.OleDb
Public Class MusicLog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes sure the table style is added only once, because a second style with the same mapping
    ''' name would be rejected by the grid.
    ''' </summary>
    Private TablesAlreadyAdded As Boolean
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntSearch.Click
        Dim databaseName As String
        Dim oleConnection As OleDbConnection
        Dim myDataSet As DataSet
        Dim command As OleDbCommand
        Dim myDataAdapter As OleDbDataAdapter
        Dim date1, date2 As String
        Dim TextColumn1 As DataGridTextBoxColumn
        Dim TextColumn2, TextColumn3, TextColumn4 As DataGridTextBoxColumn


        Dim aTableStyle As DataGridTableStyle


        'setting the dates for discrimination
        date1 = "#" & Me.DatePicker.Value.Month & "/" & Me.DatePicker.Value.Day & "/" & Me.DatePicker.Value.Year & " " & TimePicker1.Value.Hour.ToString & ":" & TimePicker1.Value.Minute.ToString & ":00#"
        ' Seconds end at 59 so the whole last minute is included. For example, 14:05 to 15:10
        ' gives bounds of 14:5:00 and 15:10:59.
        date2 = "#" & Me.DatePicker.Value.Month & "/" & Me.DatePicker.Value.Day & "/" & Me.DatePicker.Value.Year & " " & TimePicker2.Value.Hour.ToString & ":" & TimePicker2.Value.Minute.ToString & ":59#"

        'comparing time values
        If (TimePicker1.Value > TimePicker2.Value) Or (TimePicker1.Value = TimePicker2.Value) Then
            ' Equal times are rejected as well as reversed ones.
            MsgBox("The first time value should be earlier in the day than the second time value.", MsgBoxStyle.Information)
            Exit Sub
        End If

        'change the cursor
        Cursor.Current = Cursors.WaitCursor

        'creating an OLEdb Connection to access the database
        ' give the path to the database
        databaseName = Application.StartupPath & "\" & "radiomachineLog.mdb"
        oleConnection = New OleDbConnection
        oleConnection.ConnectionString = "Data Source=" & Chr(34) & databaseName & Chr(34) & ";Jet OLEDB:Engine Type=4;Provider=" & Chr(34) & "Microsoft.Jet.OLEDB.4.0" & Chr(34) & ";"

        'creating the OleDbcommand to select the appropriate values and execute the command
        command = New OleDbCommand
        command.Connection = oleConnection
        ' Only rows of type 'song' are shown, oldest first.
        command.CommandText = "SELECT name, artist, album, time_played FROM Tracks_played WHERE ((time_played) >= " & date1 & ") AND ((time_played) <= " & date2 & ") AND (type = 'song') ORDER BY time_played;"

        'creating dataset and fill it with the sql result of the command
        myDataSet = New DataSet
        myDataAdapter = New OleDbDataAdapter
        myDataAdapter.SelectCommand = command

        Try
            ' setting up the datagrid that will contain the information from the database 
            oleConnection.Open()
            ' Fill names the first result table "Table", so DataMember and MappingName must match
            ' that name. SetDataBinding keeps the table style's columns on a later search, which
            ' Mono's grid drops when DataSource alone changes.
            myDataAdapter.Fill(myDataSet)
            DataGrid1.SetDataBinding(myDataSet, "Table")
            DataGrid1.DataMember = "Table"
            If Not (TablesAlreadyAdded) Then
                ' Column styles are added in display order: Title, Artist, Album, Time Played.
                aTableStyle = New DataGridTableStyle()
                aTableStyle.MappingName = "Table"
                TextColumn3 = New DataGridTextBoxColumn()
                TextColumn3.MappingName = "name"
                TextColumn3.HeaderText = "Title"
                TextColumn3.Width = 150
                aTableStyle.GridColumnStyles.Add(TextColumn3)
                TextColumn2 = New DataGridTextBoxColumn()
                TextColumn2.MappingName = "artist"
                TextColumn2.HeaderText = "Artist"
                TextColumn2.Width = 180
                aTableStyle.GridColumnStyles.Add(TextColumn2)
                TextColumn1 = New DataGridTextBoxColumn()
                TextColumn1.MappingName = "album"
                TextColumn1.HeaderText = "Album"
                TextColumn1.Width = 180
                aTableStyle.GridColumnStyles.Add(TextColumn1)
                TextColumn4 = New DataGridTextBoxColumn()
                TextColumn4.MappingName = "time_played"
                TextColumn4.HeaderText = "Time Played"
                TextColumn4.Width = 130
                aTableStyle.GridColumnStyles.Add(TextColumn4)
                DataGrid1.TableStyles.Add(aTableStyle)
                TablesAlreadyAdded = True
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' Open may have failed, so close only when the connection is open.
            If oleConnection.State = ConnectionState.Open Then
                oleConnection.Close()
            End If
            If myDataSet IsNot Nothing Then
                myDataSet = Nothing

            End If
            Cursor.Current = Cursors.Default

        End Try

    End Sub

    Private Sub MusicLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both pickers share one date part, so the check on their values compares only the time of
        ' day. The default range runs from 00:00 to 23:59.
        TimePicker1.Value = DateSerial(Now.Year, 1, 1)
        TimePicker2.Value = DateSerial(Now.Year, 1, 2).AddMinutes(-1)
    End Sub
End Class
