''' <summary>
''' Asks for the password of a protected playlist; the admin password, where one is set, also
''' unlocks it.
''' </summary>
Public Class frmCheckPassword
    Public DBPassword As String
    Public Message As String
    Private AdminPassword As String

    Public Sub New(ByVal AdminPassword As String)
        InitializeComponent()
        Me.AdminPassword = AdminPassword
    End Sub

    Private Sub frmCheckPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Label1.Text = Message
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim Typed As String = Me.editPassword.Text
        If Typed.Length > 0 And (Typed = DBPassword Or (Len(AdminPassword) > 0 And Typed = AdminPassword)) Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            MsgBox("The Password is not correct.", MsgBoxStyle.Exclamation)
            Me.editPassword.SelectAll()
            Me.editPassword.Select()
        End If
    End Sub

End Class
