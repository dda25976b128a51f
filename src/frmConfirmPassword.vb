''' <summary>
''' Asks for a new password a second time; OK only when the two match.
''' </summary>
Public Class frmConfirmPassword
    Public Password As String

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Password <> Me.editPassword.Text Then
            MsgBox("The Passwords do not match.", MsgBoxStyle.Exclamation)
            Me.editPassword.SelectAll()
            Me.editPassword.Select()
        Else
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

End Class
