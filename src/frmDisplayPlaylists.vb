''' <summary>
''' A dialog that lists the non-empty menu names from the caller-assigned playlists3. It returns the
''' chosen list position in playlistIndex, with DialogResult OK from the button or a double-click.
''' The caller must set playlists3 before showing the form, and reads playlistIndex only when the
''' result is OK.
''' </summary>
Public Class frmDisplayPlaylists


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region
    Public playlists3 As Playlists
    Public playlistIndex As Short
    Private Sub DisplayPlaylists_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor.Current = Cursors.WaitCursor
        Dim k As Integer
        ' This call sits outside the Try, so playlists3 must already be assigned when the form
        ' loads.
        Dim newMenuArray As String() = playlists3.GetMenuItems
        Try
            For k = 0 To newMenuArray.Length - 1
                ' Skipping blanks means the list position equals the array index only when no
                ' empty name precedes it.
                If newMenuArray(k) <> "" Then
                    lbPlaylists.Items.Add(newMenuArray(k))
                End If
            Next
        Catch exept As Exception
            MsgBox(exept.ToString)
        Finally
            Cursor.Current = Cursors.Default
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnDisplayPlaylist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplayPlaylist.Click
        If lbPlaylists.SelectedIndex > -1 Then
            playlistIndex = lbPlaylists.SelectedIndex
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            ' Nothing is chosen, so the dialog stays open.
            MsgBox("Please select a playlist to display", MsgBoxStyle.Information, "Radio Machine")
        End If
    End Sub

    Private Sub lbPlaylists_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbPlaylists.DoubleClick
        If lbPlaylists.SelectedIndex > -1 Then
            playlistIndex = lbPlaylists.SelectedIndex
            Me.DialogResult = DialogResult.OK
        End If
        ' This closes even without a selection, and then no OK result is set.
        Me.Close()

    End Sub
End Class
