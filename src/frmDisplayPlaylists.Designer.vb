<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDisplayPlaylists
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbPlaylists As System.Windows.Forms.ListBox
    Friend WithEvents btnDisplayPlaylist As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDisplayPlaylists))
        Me.lbPlaylists = New System.Windows.Forms.ListBox
        Me.btnDisplayPlaylist = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbPlaylists
        '
        Me.lbPlaylists.Location = New System.Drawing.Point(8, 8)
        Me.lbPlaylists.Name = "lbPlaylists"
        Me.lbPlaylists.Size = New System.Drawing.Size(264, 199)
        Me.lbPlaylists.TabIndex = 0
        '
        'btnDisplayPlaylist
        '
        Me.btnDisplayPlaylist.Location = New System.Drawing.Point(8, 224)
        Me.btnDisplayPlaylist.Name = "btnDisplayPlaylist"
        Me.btnDisplayPlaylist.Size = New System.Drawing.Size(96, 32)
        Me.btnDisplayPlaylist.TabIndex = 1
        Me.btnDisplayPlaylist.Text = "Display Playlist"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(192, 224)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 32)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'frmDisplayPlaylists
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(282, 266)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnDisplayPlaylist)
        Me.Controls.Add(Me.lbPlaylists)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDisplayPlaylists"
        Me.Text = "Display Playlist"
        Me.ResumeLayout(False)

    End Sub

End Class
