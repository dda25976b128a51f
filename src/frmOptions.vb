Option Explicit On 

Imports System.IO
Imports System.Data
Imports System.Data.Odbc
Imports System.Data.OleDb

Public Class frmOptions
Inherits System.Windows.Forms.Form

Public AdminPW As String  ' Administrator Password
Dim DataPath As String = Application.StartupPath + "\radiomachine.mdb"
Dim Connection As New OleDbConnection("Data Source=""" + DataPath + """;Jet OLEDB:Engine Type=4;Provider=""Microsoft.Jet.OLEDB.4.0"";")
Dim Command As OleDbCommand
Dim dsOptions As New DataSet
Dim dsTemp As New DataSet
Dim Adapter As New OleDbDataAdapter
Dim CmdBuilder As New OleDbCommandBuilder(Adapter)
Dim SearchPathsChanged As Boolean = False

' ---------------------------------------------------
Private Sub BuildDataset()
' ---------------------------------------------------
' Purpose: This retreives the db table data and 
' creates the dataset
' ---------------------------------------------------

	Command = New OleDbCommand("SELECT option,value,autonumber FROM options", Connection)
	Adapter.SelectCommand = Command
	CmdBuilder.QuotePrefix = "["
	CmdBuilder.QuoteSuffix = "]"

	Try
		Connection.Open()
		Adapter.Fill(dsOptions)
		Adapter.Fill(dsTemp)
		dsTemp.Clear()
	Catch exp As Exception
		MsgBox(exp.ToString)
	Finally
	End Try

End Sub

' ---------------------------------------------------
Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
' ---------------------------------------------------
' Purpose: This invokes the BuildDataset sub which is
' responsible for retrieving the data from the 
' database and creating the dataset. It then loads
' the options into the apropos controls.
' ---------------------------------------------------
	Dim Index As Integer

	BuildDataset()	' Get the values from the database into a dataset.

	Try
		If dsOptions.Tables(0).Rows(0).Item("value") = "on" Then
				chkAutoDJ.Checked = True
		Else
			chkAutoDJ.Checked = False
		End If

		If dsOptions.Tables(0).Rows(1).Item("value") = "on" Then
			chkToolTips.Checked = True
		Else
			chkToolTips.Checked = False
		End If

		If IsDBNull(dsOptions.Tables(0).Rows(2).Item("value")) Then
			editAdminPW.Text = ""
		Else
			editAdminPW.Text = dsOptions.Tables(0).Rows(2).Item("value")
		End If
		AdminPW = editAdminPW.Text	' read back by the main window, also after Cancel
		If editAdminPW.Text.Length = 0 Then
			editAdminPW.Enabled = True
		Else
			editAdminPW.Enabled = False
		End If

		For Index = 3 To (dsOptions.Tables(0).Rows.Count - 1)
			If dsOptions.Tables(0).Rows(Index).Item("option") = "searchpath" Then
				lbFilePaths.Items.Add(dsOptions.Tables(0).Rows(Index).Item("value"))
			End If
		Next

		btnApply.Enabled = False

	Catch exp As Exception
		MsgBox(exp.ToString)
	End Try

End Sub

' ---------------------------------------------------
Private Sub chkAutoDJ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoDJ.CheckedChanged
' ---------------------------------------------------
' Note: Normally, I imagine this would be called
' only infrequently, so hooking it into the Changed
' event will not result in a perpetually disabled
' cmd button (Apply).
' ---------------------------------------------------
	btnApply.Enabled = True
End Sub

' ---------------------------------------------------
Private Sub chkToolTips_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkToolTips.CheckedChanged
' ---------------------------------------------------		
' Note: Normally, I imagine this would be called
' only infrequently, so hooking it into the Changed
' event will not result in a perpetually disabled
' cmd button (Apply).
' ---------------------------------------------------
	btnApply.Enabled = True
End Sub

' ---------------------------------------------------
Private Sub editAdminPW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editAdminPW.TextChanged
' ---------------------------------------------------
' Purpose: A changed password turns the Apply button on.
' ---------------------------------------------------
	btnApply.Enabled = True
End Sub

' ---------------------------------------------------
Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click
' ---------------------------------------------------
' Purpose: If the user clicks on the Apply button, 
' then create a new dataset which will be updating
' the database.
' ---------------------------------------------------

	ApplyChanges()

	btnApply.Enabled = False

End Sub

' ------------------------------------------------
Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
' ------------------------------------------------
' Purpose: To handle the processing of the OK button
' click.
' ------------------------------------------------

	If btnApply.Enabled = True Then
		ApplyChanges()
	End If

	' Close the form
	Me.Close()

	' If the user has added or removed search paths, then it is likely they want
	' the new records recorded.
	If SearchPathsChanged = True And GlobalForms.frmMain1.RefreshMusicDatabaseToolStripMenuItem.Enabled = True Then
		Dim result As MsgBoxResult = MsgBox("Would you like to rebuild the music database now?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
		If result = MsgBoxResult.Yes Then
			Me.Hide()
			GlobalForms.frmMain1.RefreshMusicDatabase()	' Order a refresh of the music database
		End If
	End If

End Sub

' ------------------------------------------------
Private Sub ApplyChanges()
' ------------------------------------------------
' Purpose: To write the changes that the user has made
' to the database.
' ------------------------------------------------
	Dim index As Integer = 0
	Dim Drow As System.Data.DataRow
	Dim Cmd As OleDbCommand
	
	Cursor.Current = Cursors.WaitCursor
	
	' clear current values from options table
	dsOptions.Tables(0).Clear()
	' Clear the data from the database
	Cmd = New OleDbCommand("DELETE * from options", Connection)
	
	' Write our new, exact, data into database
	Try
		Cmd.ExecuteNonQuery()
		Application.DoEvents()
	
		Drow = dsOptions.Tables(0).NewRow                   ' get a new row template from dataTable object
		Drow.Item("option") = "autodj"  ' set the column values
		If chkAutoDJ.Checked = True Then
			Drow.Item("value") = "on"
		Else
			Drow.Item("value") = "off"
		End If
		dsOptions.Tables(0).Rows.Add(Drow)  ' add the new row to the dataTable object
		
		Drow = dsOptions.Tables(0).NewRow                   ' get a new row template from dataTable object
		Drow.Item("option") = "tooltips"  ' set the column values
		If chkToolTips.Checked = True Then
			Drow.Item("value") = "on"
		Else
			Drow.Item("value") = "off"
		End If
		dsOptions.Tables(0).Rows.Add(Drow)  ' add the new row to the dataTable object
		
		Drow = dsOptions.Tables(0).NewRow                   ' get a new row template from dataTable object
		Drow.Item("option") = "adminpw"  ' set the column values
		Drow.Item("value") = editAdminPW.Text
		dsOptions.Tables(0).Rows.Add(Drow)  ' add the new row to the dataTable object
		
		For index = 0 To (lbFilePaths.Items.Count - 1)
			Drow = dsOptions.Tables(0).NewRow                   ' get a new row template from dataTable object
			Drow.Item("option") = "searchpath"
			Drow.Item("value") = lbFilePaths.Items(index)
			dsOptions.Tables(0).Rows.Add(Drow)  ' add the new row to the dataTable object
		Next
		
		' this is the part that actually updates the database
		Adapter.UpdateCommand = CmdBuilder.GetUpdateCommand()
		Adapter.Update(dsOptions.Tables(0))
		
	Catch exp As Exception
		MsgBox(exp.ToString)
	End Try
	
	' Do we have to turn tooltips on or off?
	If chkToolTips.Checked = True Then
		GlobalForms.frmMain1.ToolTips(True)
	Else
		GlobalForms.frmMain1.ToolTips(False)
	End If
	
	' Save the administrator password
	AdminPW = editAdminPW.Text
	
	Cursor.Current = Cursors.Default
	
End Sub ' ApplyChanges

' ------------------------------------------------------
Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
' ------------------------------------------------------
' Purpose: This is what happens when the user clicks 
' on the Cancel button.
' ------------------------------------------------------
	
	Me.Close()

End Sub

' --------------------------------------------------
Private Sub frmOptions_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
' --------------------------------------------------
' Purpose: Close the database connection and release 
' the dataset from memory.
' --------------------------------------------------
	If Connection.State = ConnectionState.Open Then
		Connection.Close()
	End If
	If Not dsOptions Is Nothing Then
		dsOptions = Nothing
	End If

End Sub

' ------------------------------------------------------
Private Sub btnAddNewLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewLocation.Click
' ------------------------------------------------------
' Purpose: Add a new location to be scanned for mp3 
' files.
' ' -----------------------------------------------------
	Dim FolderDialog As New FolderBrowserDialog

	FolderDialog.ShowNewFolderButton = False
	FolderDialog.Description = "Start search for MP3 files here..."

	If FolderDialog.ShowDialog() = DialogResult.OK Then
		lbFilePaths.Items.Add(FolderDialog.SelectedPath)
		btnApply.Enabled = True
		SearchPathsChanged = True
	End If

End Sub

' ------------------------------------------------------
Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
' ------------------------------------------------------
' Purpose: Remove a component search file path.
' ------------------------------------------------------
	lbFilePaths.Items.Remove(lbFilePaths.SelectedItem)

	If lbFilePaths.Items.Count > 0 Then
		lbFilePaths.SetSelected(lbFilePaths.Items.Count - 1, True)
	Else
		btnRemove.Enabled = False
	End If

	btnApply.Enabled = True
	SearchPathsChanged = True
End Sub

' -----------------------------------------------------------
Private Sub lbFilePaths_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbFilePaths.SelectedIndexChanged
' -----------------------------------------------------------
' Purpose: This is to tell us that a new value has been
' selected, which means that the remove button should 
' get turned on.
' -----------------------------------------------------------
	btnRemove.Enabled = True
End Sub

' -----------------------------------------------------------
Private Sub editAdminPW_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles editAdminPW.Leave
' -----------------------------------------------------------
' Purpose: Prompt the user to ensure that he/she has
' keyed in the administrative password correctly.
' -----------------------------------------------------------
	Dim FormVerifyPassword As frmConfirmPassword

	If editAdminPW.Text.Length <> 0 Then
		FormVerifyPassword = New frmConfirmPassword
		FormVerifyPassword.Password = editAdminPW.Text
		FormVerifyPassword.ShowDialog()
		FormVerifyPassword.Dispose()

		If FormVerifyPassword.DialogResult = DialogResult.Cancel Then
			editAdminPW.Text = ""
			Exit Sub
		End If
	End If
End Sub

End Class
