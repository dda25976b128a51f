Imports System.ComponentModel
Public Class frmScheduleDialogue
    ''' <summary>
    ''' Set by the Edit button, the one choice reported as Cancel.
    ''' </summary>
    Private EditChosen As Boolean = False

    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        ' Edit is reported as Cancel, so callers must not treat Cancel as a dismissal.
        EditChosen = True
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Abort
        Me.Close()
    End Sub

    Private Sub frmScheduleDialogue_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Closing from the title bar leaves None, or Cancel where the framework sets it before
        ' Closing; Abort marks it as no choice.
        If Me.DialogResult = DialogResult.None Or (Me.DialogResult = DialogResult.Cancel And Not EditChosen) Then
            Me.DialogResult = DialogResult.Abort
        End If

    End Sub
End Class
