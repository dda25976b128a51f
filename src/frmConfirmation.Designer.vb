<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfirmation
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

    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents btnSkip As System.Windows.Forms.Button
    Friend WithEvents btnSkipAll As System.Windows.Forms.Button
    Friend WithEvents btnAbort As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblMessage = New System.Windows.Forms.Label
        Me.btnSkip = New System.Windows.Forms.Button
        Me.btnSkipAll = New System.Windows.Forms.Button
        Me.btnAbort = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(12, 9)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(336, 48)
        Me.lblMessage.TabIndex = 0
        '
        'btnSkip
        '
        Me.btnSkip.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSkip.Location = New System.Drawing.Point(12, 66)
        Me.btnSkip.Name = "btnSkip"
        Me.btnSkip.Size = New System.Drawing.Size(104, 24)
        Me.btnSkip.TabIndex = 1
        Me.btnSkip.Text = "Skip"
        '
        'btnSkipAll
        '
        Me.btnSkipAll.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSkipAll.Location = New System.Drawing.Point(128, 66)
        Me.btnSkipAll.Name = "btnSkipAll"
        Me.btnSkipAll.Size = New System.Drawing.Size(104, 24)
        Me.btnSkipAll.TabIndex = 2
        Me.btnSkipAll.Text = "Skip All"
        '
        'btnAbort
        '
        Me.btnAbort.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.btnAbort.Location = New System.Drawing.Point(244, 66)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Size = New System.Drawing.Size(104, 24)
        Me.btnAbort.TabIndex = 3
        Me.btnAbort.Text = "Stop Adding"
        '
        'frmConfirmation
        '
        Me.AcceptButton = Me.btnSkip
        Me.CancelButton = Me.btnSkipAll
        Me.ClientSize = New System.Drawing.Size(360, 101)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnAbort)
        Me.Controls.Add(Me.btnSkipAll)
        Me.Controls.Add(Me.btnSkip)
        Me.Controls.Add(Me.lblMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmConfirmation"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Duplicate Track"
        Me.ResumeLayout(False)

    End Sub
End Class
