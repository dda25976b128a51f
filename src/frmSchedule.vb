''' <summary>
''' Lists autoplay playlists in a tree grouped by day and, once one is chosen, asks through
''' frmScheduleDialogue what to do with it. Load builds a fresh Playlists dataset. BuildTree turns
''' it into day nodes with playlist child nodes tagged by playlist number, then releases it. OK, or
''' a double-click on a playlist node, stores the playlist's number in PlaylistNumber and the
''' dialogue's result in Display before closing, for the caller to read.
''' </summary>
Public Class frmSchedule
    ''' <summary>
    ''' Stays -1 when the form closes without a playlist being chosen.
    ''' </summary>
    Public PlaylistNumber As Integer = -1
    ''' <summary>
    ''' Holds the dialogue's DialogResult as a number, and stays 0 when no dialogue was shown.
    ''' </summary>
    Public Display As Short
    Private Playlists2 As Playlists

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim obj As frmScheduleDialogue

        If TreeView1.SelectedNode Is Nothing Then
            Me.Close()
            Exit Sub
        End If
        ' Day nodes have no Tag, so choosing one closes the form without a selection.
        If TreeView1.SelectedNode.Tag Is Nothing Then
            Me.Close()
            Exit Sub
        Else
            PlaylistNumber = CInt(TreeView1.SelectedNode.Tag)
        End If

        obj = New frmScheduleDialogue
        obj.ShowDialog()

        ' With frmScheduleDialogue this is 1 for Display, 2 for Edit and 3 when the dialogue was
        ' cancelled or closed.
        Display = obj.DialogResult
        obj.Dispose()

        Me.Close()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click



        Me.Close()

    End Sub

    Private Sub frmSchedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' BuildTree sets Playlists2 to Nothing, so each load creates a new one.
        If Playlists2 Is Nothing Then
            Playlists2 = New Playlists
        End If
        Playlists2.BuildDataset()

        BuildTree()

    End Sub

    Private Sub BuildTree()

        Dim PlaylistCount As Integer


        PlaylistCount = Playlists2.GetPlaylistCount

        TreeView1.BeginUpdate()

        Try

            Dim DayCount As Integer
            Dim z As Integer
            Dim TempPlaylist As Playlist
            Dim node As TreeNode
            Dim Node2 As TreeNode
            Dim Node3 As TreeNode

            DayCount = -1

            For z = 0 To PlaylistCount - 1

                TempPlaylist = Playlists2.GetPlaylist(z)

                If Not TempPlaylist.AutoPlay Then Continue For

                ' A day node is added only when the date text differs from the last day node
                ' added, so a date appears as two separate nodes if its playlists are not
                ' consecutive.
                If DayCount = -1 Then
                    Node2 = New TreeNode
                    Node2.Text = TempPlaylist.StartTime.ToLongDateString
                    TreeView1.Nodes.Add(Node2)
                    DayCount += 1

                ElseIf TempPlaylist.StartTime.ToLongDateString <> TreeView1.Nodes(DayCount).Text Then

                    Node3 = New TreeNode
                    Node3.Text = TempPlaylist.StartTime.ToLongDateString
                    TreeView1.Nodes.Add(Node3)
                    DayCount += 1
                End If

                node = New TreeNode

                node.Text = TempPlaylist.StartTime.ToShortTimeString & "   " & TempPlaylist.Name & "      " & TempPlaylist.Description
                node.Tag = TempPlaylist.Number

                ' DayCount indexes the newest day node, which receives this playlist.
                TreeView1.Nodes(DayCount).Nodes.Add(node)


            Next

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            Cursor.Current = Cursors.Default

            Playlists2.FinishUp()
            If Not Playlists2 Is Nothing Then Playlists2 = Nothing


            TreeView1.EndUpdate()

        End Try
    End Sub

    Private Sub TreeView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.DoubleClick

        Dim obj As frmScheduleDialogue

        If TreeView1.SelectedNode Is Nothing Then Exit Sub

        If TreeView1.SelectedNode.Tag Is Nothing Then
            ' Double-clicking a day node expands it instead of choosing it.
            TreeView1.SelectedNode.Expand()
            Exit Sub
        Else

            PlaylistNumber = CInt(TreeView1.SelectedNode.Tag)

            obj = New frmScheduleDialogue
            obj.ShowDialog()

            Display = obj.DialogResult
            obj.Dispose()

            Me.Close()

        End If
    End Sub
End Class
