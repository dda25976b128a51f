<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MusicLog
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
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents DatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents TimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MusicLog))
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.bntSearch = New System.Windows.Forms.Button
        Me.DatePicker = New System.Windows.Forms.DateTimePicker
        Me.TimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.TimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGrid1
        '
        Me.DataGrid1.CaptionText = "Tracks Played"
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(8, 64)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(672, 256)
        Me.DataGrid1.TabIndex = 4
        '
        'bntSearch
        '
        Me.bntSearch.Location = New System.Drawing.Point(528, 32)
        Me.bntSearch.Name = "bntSearch"
        Me.bntSearch.Size = New System.Drawing.Size(104, 24)
        Me.bntSearch.TabIndex = 1
        Me.bntSearch.Text = "Search"
        '
        'DatePicker
        '
        Me.DatePicker.Location = New System.Drawing.Point(24, 32)
        Me.DatePicker.Name = "DatePicker"
        Me.DatePicker.Size = New System.Drawing.Size(184, 20)
        Me.DatePicker.TabIndex = 1
        '
        'TimePicker1
        '
        Me.TimePicker1.CustomFormat = "' 'hh':'mm tt"
        Me.TimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TimePicker1.Location = New System.Drawing.Point(280, 32)
        Me.TimePicker1.Name = "TimePicker1"
        Me.TimePicker1.ShowUpDown = True
        Me.TimePicker1.Size = New System.Drawing.Size(80, 20)
        Me.TimePicker1.TabIndex = 2
        '
        'TimePicker2
        '
        Me.TimePicker2.CustomFormat = "' 'hh':'mm tt"
        Me.TimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TimePicker2.Location = New System.Drawing.Point(400, 32)
        Me.TimePicker2.Name = "TimePicker2"
        Me.TimePicker2.ShowUpDown = True
        Me.TimePicker2.Size = New System.Drawing.Size(80, 20)
        Me.TimePicker2.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Show tracks played on"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(216, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "between"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(368, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "and"
        '
        'MusicLog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(690, 327)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DatePicker)
        Me.Controls.Add(Me.bntSearch)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.TimePicker1)
        Me.Controls.Add(Me.TimePicker2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MusicLog"
        Me.Text = "Music Log"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bntSearch As System.Windows.Forms.Button
End Class
