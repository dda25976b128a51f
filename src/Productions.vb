' Shows the Productions table of the Access database beside the program in a list view and edits
' one record at a time in the text boxes and combo boxes. BuildDataset loads the rows sorted by
' Name into dsProductions, and RefreshListview mirrors them in the same order, so the shared index
' i points into both the table and the list. Editing handlers set RecordChanged, and the user is
' asked to save before the record moves, a new record starts or the form closes. UpdateDB writes
' the fields into row i, or appends a new row in AddingRow mode, sends the changes through the
' command-builder adapter, then reloads everything. The connection stays open from the first load
' until the form is disposed.
Imports System.Data.OleDb
Public Class Productions

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Current record position, used both as a row index into dsProductions.Tables(0) and as an
    ''' item index into lvProductions; the two only line up because both are rebuilt from the same
    ''' ordered query.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' The database file is expected in the application's startup folder.
    ''' </summary>
    Dim DataPath As String = Application.StartupPath & ("\radiomachine.mdb")
    ''' <summary>
    ''' The path is wrapped in Chr(34) quotes so a startup folder containing spaces or semicolons
    ''' still parses as one value.
    ''' </summary>
    Dim Connection As New OleDbConnection("Data Source=" & _
        Chr(34) & DataPath & Chr(34) & ";Jet OLEDB:Engine Type=4;" & _
        "Provider=" & Chr(34) & "Microsoft.Jet.OLEDB.4.0" & Chr(34) & ";")
    Dim Command As OleDbCommand
    Dim dsProductions As New DataSet
    ''' <summary>
    ''' Holds only the changed rows taken from dsProductions by GetChanges, so the adapter sends
    ''' just those rows.
    ''' </summary>
    Dim dsTemp As New DataSet
    Dim Adapter As New OleDbDataAdapter()
    ''' <summary>
    ''' Built on Adapter, so it derives the INSERT, UPDATE and DELETE commands from the SELECT
    ''' assigned in BuildDataset.
    ''' </summary>
    Dim CmdBuilder As New OleDbCommandBuilder(Adapter)
    ''' <summary>
    ''' Set by every edit handler and cleared whenever fields are loaded from a row, because loading
    ''' a row into the controls fires those same handlers.
    ''' </summary>
    Dim RecordChanged As Boolean = False
    ''' <summary>
    ''' True while the fields hold a new, unsaved record; UpdateDB then appends a row instead of
    ''' overwriting row i.
    ''' </summary>
    Dim AddingRow As Boolean = False

    Private Sub BuildDataset()
        Command = New OleDbCommand("SELECT [Index],[Name],[Type],[Advertiser],[FileName] " & _
            "From Productions ORDER BY [Name]", Connection)
        Adapter.SelectCommand = Command
        ' Brackets are needed because the generated commands use column names such as Name, Type
        ' and Index; the check means they are set only on the first call.
        If CmdBuilder.QuotePrefix <> "[" Then
            CmdBuilder.QuotePrefix = "["
            CmdBuilder.QuoteSuffix = "]"
        End If

        Try
            ' Fill would open and close a closed connection by itself, but opening it here keeps
            ' it open for UpdatePickList's reader, which needs an open connection.
            If Connection.State <> ConnectionState.Open Then Connection.Open()
            ' fill la table Productions
            dsProductions.Clear()
            Adapter.Fill(dsProductions)
            ' utilise la table temp
            Adapter.Fill(dsTemp)
            dsTemp.Clear()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally

        End Try
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        UpdateDB()
    End Sub

    ''' <summary>
    ''' Returns False, with nothing written, when validation or the database update fails. After
    ''' saving, it reloads the data, list and advertiser choices, then reselects the item at the old
    ''' index i; since rows are re-sorted by Name, that item may hold a different record than the
    ''' one just saved.
    ''' </summary>
    Private Function UpdateDB() As Boolean

        If ValidateFields() = False Then
            Return False
        End If
        If AddingRow = True Then
            AddRow()
        Else
            ' In edit mode the control values overwrite the current row in memory; nothing reaches
            ' the database until Adapter.Update below.
            dsProductions.Tables(0).Rows(i).Item("Name") = editName.Text
            dsProductions.Tables(0).Rows(i).Item("Type") = cboType.Text
            dsProductions.Tables(0).Rows(i).Item("Advertiser") = cboAdvertiser.Text
            dsProductions.Tables(0).Rows(i).Item("FileName") = editFileName.Text
        End If
        Try
            'Reperer rangee changees
            dsTemp = dsProductions.GetChanges
            Adapter.Update(dsTemp)
            ' Marks the in-memory rows as unchanged once the database has accepted them, so they
            ' are not sent again.
            dsProductions.AcceptChanges()
            dsTemp.Clear()
            UpdateDB = True
        Catch ex As Exception
            MsgBox(ex.ToString)
            UpdateDB = False
        End Try
        ' The reload runs whether or not the update succeeded, so a failed save leaves the list
        ' showing the database's rows.
        BuildDataset()
        RefreshListview()
        UpdatePickList()
        'reset changed flag and buttons
        RecordChanged = False
        btnUpdate.Enabled = False
        btnAdd.Enabled = True
        btnDelete.Enabled = True
        'Refresh the listview
        If lvProductions.Items.Count > i Then
            ' Selecting the item raises the list's SelectedIndexChanged, which reloads the fields;
            ' RecordChanged is already False at this point, so no save prompt appears.
            lvProductions.Items(i).Selected = True
            lvProductions.Items(i).EnsureVisible()
        End If

    End Function

    ''' <summary>
    ''' Asks to save pending edits, then shows row i in the fields. Answering No drops the edits,
    ''' because the fields are overwritten from the row; a failed save returns early and leaves the
    ''' edited text in place.
    ''' </summary>
    Private Sub PositionChanged()
        Dim response As MsgBoxResult
        Dim returnVal As Boolean

        If RecordChanged = True Then
            response = MsgBox("Do you want to save any changes?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If response = MsgBoxResult.Yes Then
                returnVal = UpdateDB()
                If returnVal = False Then
                    Exit Sub
                End If
            End If
        End If
        ' Si Ajoute rec assure c'est la reference et pas un objet vide
        If dsProductions.Tables(0).Rows.Count <> 0 Then
            If IsDBNull(dsProductions.Tables(0).Rows(i).Item("Name")) Then
                editName.Text = ""
            Else
                editName.Text = dsProductions.Tables(0).Rows(i).Item("Name")
            End If
            If IsDBNull(dsProductions.Tables(0).Rows(i).Item("Type")) Then
                cboType.Text = ""
            Else
                cboType.Text = dsProductions.Tables(0).Rows(i).Item("Type")
            End If
            If IsDBNull(dsProductions.Tables(0).Rows(i).Item("Advertiser")) Then
                cboAdvertiser.Text = ""
            Else
                cboAdvertiser.Text = dsProductions.Tables(0).Rows(i).Item("Advertiser")
            End If
            If IsDBNull(dsProductions.Tables(0).Rows(i).Item("FileName")) Then
                editFileName.Text = ""
            Else
                editFileName.Text = dsProductions.Tables(0).Rows(i).Item("FileName")
            End If
            ' Only commercials have an advertiser; the box is disabled but not emptied here,
            ' unlike in cboType_SelectedIndexChanged.
            If cboType.Text = "Commercial" Then
                cboAdvertiser.Enabled = True
            Else
                cboAdvertiser.Enabled = False
            End If
            ' Setting the text above raised the TextChanged handlers, which set RecordChanged; it
            ' is reset so the loaded record does not count as edited.
            RecordChanged = False
            btnUpdate.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and only the first failure is reported. The advertiser is
    ''' required only while its box is enabled, that is for the Commercial type.
    ''' </summary>
    Private Function ValidateFields() As Boolean
        'returns false if any field is invalid and displays
        'a MsgBox describing the problem
        Dim FileExtn As String
        Dim fileinf As System.IO.FileInfo

        If editFileName.Text <> "" Then
            fileinf = New System.IO.FileInfo(editFileName.Text)
            ' Extension includes the dot, so a file named Jingle.WAV gives ".WAV", which ToLower
            ' turns into ".wav" and passes the Sound_FX check.
            FileExtn = fileinf.Extension
        Else
            FileExtn = ""
        End If

        If editName.Text.Length = 0 Then
            MsgBox("You forgot to put something in the 'Name' field." & _
                ControlChars.Cr & _
                " (If you don't want this record click the 'Delete' button.)", _
                MsgBoxStyle.Exclamation)
            Return False
        End If
        If editFileName.Text.Length = 0 Then
            MsgBox("You forgot choose a file." & _
                ControlChars.Cr & _
                " (If you don't want this record click the 'Delete' button.)", _
                MsgBoxStyle.Exclamation)
            Return False
        End If
        If cboType.Text = "" Then
            MsgBox("You forgot to choose a type." & _
                ControlChars.Cr & _
                " (If you don't want this record click the 'Delete' button.)", _
                MsgBoxStyle.Exclamation)
            Return False
        End If
        If (cboAdvertiser.Enabled And (cboAdvertiser.Text = "")) Then
            MsgBox("You forgot to put something in the 'Advertiser' field." & _
                ControlChars.Cr & _
                " (If you don't want this record click the 'Delete' button.)", _
                MsgBoxStyle.Exclamation)
            Return False
        End If
        If cboType.Text = "Sound_FX" And Not (FileExtn.ToLower() = ".wav") Then
            MsgBox("Only .wav files can be used as sound effects", _
                MsgBoxStyle.Exclamation)
            Return False
        End If
        Return True
    End Function

    Private Sub Productions_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        If Connection.State = ConnectionState.Open Then
            Connection.Close()
        End If
        If (dsProductions Is Nothing) = False Then dsProductions = Nothing
        If (dsTemp Is Nothing) = False Then dsTemp = Nothing
    End Sub

    Private Sub Productions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' BuildDataset shows load errors itself and returns without a table when the query fails.
        BuildDataset()
        ' A load that failed has shown its error; with no table to show, the form closes.
        If dsProductions.Tables.Count = 0 Then
            Me.Close()
            Exit Sub
        End If
        ' Enter the 1st row of data
        i = 0
        ' List view init
        RefreshListview()
        ' Selecting the first item raises SelectedIndexChanged, which already loads row 0 into the
        ' fields before the explicit PositionChanged call below.
        If lvProductions.Items.Count > 0 Then lvProductions.Items(0).Selected = True

        lvProductions.Select()
        PositionChanged()
        UpdatePickList()
        ' An empty table starts in add mode with Add and Delete disabled, so the first Update
        ' inserts a record.
        If dsProductions.Tables(0).Rows.Count = 0 Then
            btnAdd.Enabled = False
            btnDelete.Enabled = False
            AddingRow = True
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim fileDlg As New OpenFileDialog
        fileDlg.Filter = "Sound Files (*.wav;*.mp3)|*.wav;*.mp3"
        fileDlg.InitialDirectory = "C:\Productions"
        If fileDlg.ShowDialog() = DialogResult.OK Then
            editFileName.Text = fileDlg.FileName
            If editName.Text = "" Then
                ' A name is suggested only when the Name box is empty; for example, choosing a
                ' file named Jingle.mp3 fills in Jingle, fully selected so typing replaces it.
                editName.Text = System.IO.Path.GetFileNameWithoutExtension(fileDlg.FileName)
                editName.SelectionLength = editName.TextLength
                editName.Select()
            End If
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim returnVal As Boolean
        Dim response As MsgBoxResult

        If RecordChanged = True Then
            response = MsgBox("Do you want to save any changes?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If response = MsgBoxResult.Yes Then
                returnVal = UpdateDB()
                If returnVal = False Then
                    Exit Sub
                End If
            End If
        End If
        NewRow()
    End Sub

    ''' <summary>
    ''' Clears the fields for a new record without touching the data; the row is only created by
    ''' AddRow when the user saves.
    ''' </summary>
    Private Sub NewRow()

        AddingRow = True
        editName.Text = ""
        cboType.Text = ""
        cboAdvertiser.Text = ""
        editFileName.Text = ""
        ' Clearing the fields fired the change handlers, so the flag is reset to treat the blank
        ' form as unedited.
        RecordChanged = False
        btnUpdate.Enabled = False
        editName.Focus()
        'Unselect data grid
        lvProductions.HideSelection = True

    End Sub

    ''' <summary>
    ''' Appends the field values as a new row, which is still only in memory; UpdateDB's GetChanges
    ''' and Adapter.Update then insert it.
    ''' </summary>
    Private Sub AddRow()
        Dim nouvelle As DataRow
        nouvelle = dsProductions.Tables(0).NewRow
        nouvelle.Item("Name") = editName.Text
        nouvelle.Item("Type") = cboType.Text
        nouvelle.Item("Advertiser") = cboAdvertiser.Text
        nouvelle.Item("FileName") = editFileName.Text
        dsProductions.Tables(0).Rows.Add(nouvelle)
        AddingRow = False
        lvProductions.HideSelection = False
    End Sub

    Private Sub cboType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        If cboType.Text = "Commercial" Then
            cboAdvertiser.Enabled = True
        Else
            cboAdvertiser.Enabled = False
            ' Emptying the advertiser here keeps a non-commercial record from saving an advertiser
            ' value.
            cboAdvertiser.Text = ""
        End If
        RecordChanged = True
        btnUpdate.Enabled = True
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteRow()
    End Sub

    ''' <summary>
    ''' Deletes row i from the database, reloads, then shows the previous row, or the new first row
    ''' when row 0 was deleted; for example, deleting row 3 leaves row 2 shown. When the last row is
    ''' gone, the form drops into add mode.
    ''' </summary>
    Private Sub DeleteRow()

        If dsProductions.Tables(0).Rows.Count > 0 Then
            If i < dsProductions.Tables(0).Rows.Count Then
                Try
                    ' Delete only marks the row; GetChanges picks up that mark, and Adapter.Update
                    ' sends the DELETE.
                    dsProductions.Tables(0).Rows(i).Delete()
                    dsTemp = dsProductions.GetChanges
                    If (dsTemp Is Nothing) = False Then
                        Adapter.Update(dsTemp)
                    End If
                    dsTemp.Clear()
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

            End If
            Application.DoEvents()

            BuildDataset()
            RefreshListview()

            ' The index steps back one so it stays within the now shorter table.
            If i > 0 Then i = i - 1

            If (dsProductions.Tables(0).Rows.Count > 0) Then
                If IsDBNull(dsProductions.Tables(0).Rows(i).Item("Name")) Then
                    editName.Text = ""
                Else
                    editName.Text = dsProductions.Tables(0).Rows(i).Item("Name")
                End If
                If IsDBNull(dsProductions.Tables(0).Rows(i).Item("Type")) Then
                    cboType.Text = ""
                Else
                    cboType.Text = dsProductions.Tables(0).Rows(i).Item("Type")
                End If
                If IsDBNull(dsProductions.Tables(0).Rows(i).Item("Advertiser")) Then
                    cboAdvertiser.Text = ""
                Else
                    cboAdvertiser.Text = dsProductions.Tables(0).Rows(i).Item("Advertiser")
                End If
                If IsDBNull(dsProductions.Tables(0).Rows(i).Item("FileName")) Then
                    editFileName.Text = ""
                Else
                    editFileName.Text = dsProductions.Tables(0).Rows(i).Item("FileName")
                End If
                If cboType.Text = "Commercial" Then
                    cboAdvertiser.Enabled = True
                Else
                    cboAdvertiser.Enabled = False
                End If
                RecordChanged = False
                btnUpdate.Enabled = False

                UpdatePickList()
                If lvProductions.Items.Count > 0 Then
                    ' As in UpdateDB, this selection raises SelectedIndexChanged, which reloads
                    ' the same row into the fields.
                    lvProductions.Items(i).Selected = True
                    lvProductions.Items(i).EnsureVisible()
                End If
            Else
                btnAdd.Enabled = False
                btnDelete.Enabled = False
                NewRow()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the advertiser choices from the distinct advertiser values already in the table,
    ''' skipping nulls and empty strings. It relies on the connection opened by BuildDataset, which
    ''' is why it is always called after a load.
    ''' </summary>
    Private Sub UpdatePickList()
        Dim rsAds As OleDbDataReader

        Dim CmdAds As New System.Data.OleDb.OleDbCommand("SELECT DISTINCT [Advertiser] from [Productions]", Connection)
        Try
            cboAdvertiser.Items.Clear()
            rsAds = CmdAds.ExecuteReader()
            With rsAds
                While rsAds.Read
                    If (IsDBNull(.Item(0))) = False Then
                        Dim value As String = rsAds(0)
                        If value <> "" Then cboAdvertiser.Items.Add(value)
                    End If

                End While
            End With
            rsAds.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub editName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editName.TextChanged
        RecordChanged = True
        btnUpdate.Enabled = True
    End Sub

    Private Sub cboAdvertiser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAdvertiser.SelectedIndexChanged
        RecordChanged = True
        btnUpdate.Enabled = True
    End Sub

    Private Sub cboAdvertiser_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAdvertiser.TextChanged
        RecordChanged = True
        btnUpdate.Enabled = True
    End Sub

    Private Sub editFileName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editFileName.TextChanged
        RecordChanged = True
        btnUpdate.Enabled = True
    End Sub

    ''' <summary>
    ''' Answering No closes the form and drops the edits; a Yes whose save fails cancels the close
    ''' so the edits can be corrected.
    ''' </summary>
    Private Sub Productions_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'Save any changes before closing the form
        Dim response As MsgBoxResult

        If RecordChanged = True Then
            response = MsgBox("Do you want to save any changes?", _
                MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If response = MsgBoxResult.Yes Then
                If UpdateDB() = False Then e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists Name, then Type and Advertiser as sub-items, one item per row in table order; FileName
    ''' is not shown. Null values are shown as empty text.
    ''' </summary>
    Private Sub RefreshListview()
        'first empty the listview
        lvProductions.Items.Clear()
        lvProductions.BeginUpdate()

        'loop through each record and add to listview
        Dim rs As ListViewItem
        ' The loop variable i is local and hides the class field, so the current record position
        ' is not changed here.
        For i As Integer = 0 To dsProductions.Tables(0).Rows.Count - 1
            Dim Name As String
            Dim Type As String
            Dim Advertiser As String
            If IsDBNull(dsProductions.Tables(0).Rows(i).Item("Name")) Then
                Name = ""
            Else
                Name = dsProductions.Tables(0).Rows(i).Item("Name")
            End If
            If IsDBNull(dsProductions.Tables(0).Rows(i).Item("Type")) Then
                Type = ""
            Else
                Type = dsProductions.Tables(0).Rows(i).Item("Type")
            End If
            If IsDBNull(dsProductions.Tables(0).Rows(i).Item("Advertiser")) Then
                Advertiser = ""
            Else
                Advertiser = dsProductions.Tables(0).Rows(i).Item("Advertiser")
            End If
            rs = New ListViewItem(Name)
            rs.SubItems.Add(Type)
            rs.SubItems.Add(Advertiser)
            lvProductions.Items.Add(rs)

        Next

        'Complete adding records to the listview
        lvProductions.EndUpdate()
        lvProductions.Refresh()
    End Sub

    Private Sub lvProductions_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvProductions.SelectedIndexChanged
        ' The event also fires when the selection is removed; then no index is read, i keeps its
        ' value, and PositionChanged reloads that same record.
        If lvProductions.SelectedIndices.Count > 0 Then
            If lvProductions.SelectedIndices(0) > -1 Then
                'Change the displayed record
                i = lvProductions.SelectedIndices(0)
                btnDelete.Enabled = True
            Else
                btnDelete.Enabled = False
            End If
        End If
        ' Clicking the list while a new record is still untouched leaves add mode; an edited new
        ' record instead reaches the save prompt in PositionChanged, where UpdateDB still sees
        ' AddingRow and appends it.
        If AddingRow And Not RecordChanged Then
            'set flag to false
            AddingRow = False
            'go back to normal
            lvProductions.HideSelection = False
        End If
        PositionChanged()
        lvProductions.Select()
    End Sub

End Class
