<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnAddNewLocation As System.Windows.Forms.Button
    Friend WithEvents lbFilePaths As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAutoDJ As System.Windows.Forms.CheckBox
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents chkToolTips As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents editAdminPW As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOptions))
        Me.btnAddNewLocation = New System.Windows.Forms.Button
        Me.lbFilePaths = New System.Windows.Forms.ListBox
        Me.btnRemove = New System.Windows.Forms.Button
        Me.chkAutoDJ = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        Me.chkToolTips = New System.Windows.Forms.CheckBox
        Me.editAdminPW = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAddNewLocation
        '
        Me.btnAddNewLocation.Location = New System.Drawing.Point(8, 136)
        Me.btnAddNewLocation.Name = "btnAddNewLocation"
        Me.btnAddNewLocation.Size = New System.Drawing.Size(104, 24)
        Me.btnAddNewLocation.TabIndex = 0
        Me.btnAddNewLocation.Text = "Add New Location"
        '
        'lbFilePaths
        '
        Me.lbFilePaths.HorizontalScrollbar = True
        Me.lbFilePaths.Location = New System.Drawing.Point(8, 24)
        Me.lbFilePaths.Name = "lbFilePaths"
        Me.lbFilePaths.Size = New System.Drawing.Size(264, 108)
        Me.lbFilePaths.TabIndex = 1
        '
        'btnRemove
        '
        Me.btnRemove.Enabled = False
        Me.btnRemove.Location = New System.Drawing.Point(168, 136)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(104, 24)
        Me.btnRemove.TabIndex = 2
        Me.btnRemove.Text = "Remove Location"
        '
        'chkAutoDJ
        '
        Me.chkAutoDJ.Location = New System.Drawing.Point(8, 8)
        Me.chkAutoDJ.Name = "chkAutoDJ"
        Me.chkAutoDJ.Size = New System.Drawing.Size(280, 16)
        Me.chkAutoDJ.TabIndex = 3
        Me.chkAutoDJ.Text = "Start Auto DJ when Radio Machine progam starts."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnRemove)
        Me.GroupBox1.Controls.Add(Me.btnAddNewLocation)
        Me.GroupBox1.Controls.Add(Me.lbFilePaths)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 168)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Locations to Search For Music Files"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(8, 264)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 24)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(88, 264)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 24)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'btnApply
        '
        Me.btnApply.Enabled = False
        Me.btnApply.Location = New System.Drawing.Point(216, 264)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(72, 24)
        Me.btnApply.TabIndex = 7
        Me.btnApply.Text = "Apply"
        '
        'chkToolTips
        '
        Me.chkToolTips.Location = New System.Drawing.Point(8, 32)
        Me.chkToolTips.Name = "chkToolTips"
        Me.chkToolTips.Size = New System.Drawing.Size(176, 16)
        Me.chkToolTips.TabIndex = 8
        Me.chkToolTips.Text = "Show Tool Tips"
        '
        'editAdminPW
        '
        Me.editAdminPW.AutoSize = False
        Me.editAdminPW.Location = New System.Drawing.Point(8, 56)
        Me.editAdminPW.MaxLength = 50
        Me.editAdminPW.Name = "editAdminPW"
        Me.editAdminPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.editAdminPW.TabIndex = 9
        Me.editAdminPW.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(112, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 23)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Administrator Password"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmOptions
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(298, 296)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.editAdminPW)
        Me.Controls.Add(Me.chkToolTips)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkAutoDJ)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.Text = "Radio Machine Options"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
