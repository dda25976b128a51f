Partial Class Productions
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents cboAdvertiser As System.Windows.Forms.ComboBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents lblAdvertiser As System.Windows.Forms.Label
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents editFileName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents editName As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Name1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Type As System.Windows.Forms.ColumnHeader
    Friend WithEvents Advertiser As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvProductions As System.Windows.Forms.ListView
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Productions))
        Me.cboAdvertiser = New System.Windows.Forms.ComboBox
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.lblAdvertiser = New System.Windows.Forms.Label
        Me.lblFileName = New System.Windows.Forms.Label
        Me.editFileName = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.editName = New System.Windows.Forms.TextBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Name1 = New System.Windows.Forms.ColumnHeader
        Me.Type = New System.Windows.Forms.ColumnHeader
        Me.Advertiser = New System.Windows.Forms.ColumnHeader
        Me.lvProductions = New System.Windows.Forms.ListView
        Me.SuspendLayout()
        '
        'cboAdvertiser
        '
        Me.cboAdvertiser.Enabled = False
        Me.cboAdvertiser.Location = New System.Drawing.Point(80, 256)
        Me.cboAdvertiser.Name = "cboAdvertiser"
        Me.cboAdvertiser.Size = New System.Drawing.Size(160, 21)
        Me.cboAdvertiser.TabIndex = 36
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Items.AddRange(New Object() {"Commercial", "Station_ID", "Trailer", "Sound_FX"})
        Me.cboType.Location = New System.Drawing.Point(80, 216)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(104, 21)
        Me.cboType.TabIndex = 35
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(344, 295)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(88, 24)
        Me.btnBrowse.TabIndex = 34
        Me.btnBrowse.Text = "Browse"
        '
        'btnUpdate
        '
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.Location = New System.Drawing.Point(248, 376)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(96, 23)
        Me.btnUpdate.TabIndex = 20
        Me.btnUpdate.Text = "&Save Changes"
        '
        'lblAdvertiser
        '
        Me.lblAdvertiser.Location = New System.Drawing.Point(8, 256)
        Me.lblAdvertiser.Name = "lblAdvertiser"
        Me.lblAdvertiser.Size = New System.Drawing.Size(56, 23)
        Me.lblAdvertiser.TabIndex = 21
        Me.lblAdvertiser.Text = "Advertiser"
        Me.lblAdvertiser.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFileName
        '
        Me.lblFileName.Location = New System.Drawing.Point(8, 296)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(56, 23)
        Me.lblFileName.TabIndex = 22
        Me.lblFileName.Text = "File Name"
        Me.lblFileName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'editFileName
        '
        Me.editFileName.Location = New System.Drawing.Point(80, 296)
        Me.editFileName.Name = "editFileName"
        Me.editFileName.ReadOnly = True
        Me.editFileName.Size = New System.Drawing.Size(258, 20)
        Me.editFileName.TabIndex = 23
        Me.editFileName.TabStop = False
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(0, 176)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(64, 23)
        Me.lblName.TabIndex = 24
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(16, 216)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(48, 23)
        Me.lblType.TabIndex = 25
        Me.lblType.Text = "Type"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'editName
        '
        Me.editName.Location = New System.Drawing.Point(80, 176)
        Me.editName.Name = "editName"
        Me.editName.Size = New System.Drawing.Size(184, 20)
        Me.editName.TabIndex = 26
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(8, 376)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 32
        Me.btnAdd.Text = "&Add"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(96, 376)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 33
        Me.btnDelete.Text = "&Delete"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(360, 376)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 23)
        Me.btnClose.TabIndex = 37
        Me.btnClose.Text = "&Close"
        '
        'Name1
        '
        Me.Name1.Text = "Name"
        Me.Name1.Width = 189
        '
        'Type
        '
        Me.Type.Text = "Type"
        Me.Type.Width = 68
        '
        'Advertiser
        '
        Me.Advertiser.Text = "Advertiser"
        Me.Advertiser.Width = 146
        '
        'lvProductions
        '
        Me.lvProductions.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Name1, Me.Type, Me.Advertiser})
        Me.lvProductions.FullRowSelect = True
        Me.lvProductions.GridLines = True
        Me.lvProductions.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvProductions.HideSelection = False
        Me.lvProductions.Location = New System.Drawing.Point(8, 8)
        Me.lvProductions.MultiSelect = False
        Me.lvProductions.Name = "lvProductions"
        Me.lvProductions.Size = New System.Drawing.Size(424, 148)
        Me.lvProductions.TabIndex = 39
        Me.lvProductions.UseCompatibleStateImageBehavior = False
        Me.lvProductions.View = System.Windows.Forms.View.Details
        '
        'Productions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(442, 408)
        Me.Controls.Add(Me.lvProductions)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.cboAdvertiser)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.lblAdvertiser)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.editFileName)
        Me.Controls.Add(Me.editName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnDelete)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Productions"
        Me.Text = "Productions"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
