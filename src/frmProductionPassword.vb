' Password prompt that closes with OK only when the typed text equals a password read from the
' options table of an Access database. On load, GetOptions fills AdminPW. The OK handler compares
' the entry against it and, on a mismatch, warns and reselects the entry. Cancel closes the form
' with Cancel.
Imports System.Data
Imports System.Data.OleDb

Public Class frmProductionPassword
    Dim AdminPW As String


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        'see it the password entered is the same as the password
        ' in the options table.
        ' String.Equals tells a password that could not be read (Nothing) from an empty one.
        If Not String.Equals(AdminPW, Me.editPassword.Text) Then
            MsgBox("The Passwords do not match.", MsgBoxStyle.Exclamation)
            ' Selecting the whole entry lets the next keystrokes replace the wrong text.
            Me.editPassword.SelectAll()
            Me.editPassword.Select()
        Else
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If


    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub frmProductionPassword_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    Private Sub frmProductionPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetOptions()

    End Sub

    Private Sub GetOptions()

        ' The database file is expected beside the executable.
        Dim connspecifier As String = Application.StartupPath & "\radiomachine.mdb"
        Dim MyConnection As System.Data.OleDb.OleDbConnection
        Dim MySqlCommand As System.Data.OleDb.OleDbCommand
        Dim MySqlDataReader As System.Data.OleDb.OleDbDataReader
        Dim myOptions(2) As String

        Dim i As Integer


        'connect to the audio db
        MyConnection = New System.Data.OleDb.OleDbConnection()
        ' Chr(34) wraps the path and the provider in double quotes, so a path with spaces stays
        ' one value.
        MyConnection.ConnectionString = "Data Source=" & Chr(34) & connspecifier & Chr(34) & ";Jet OLEDB:Engine Type=4;Provider=" & Chr(34) & "Microsoft.Jet.OLEDB.4.0" & Chr(34) & ";"

        MySqlCommand = New System.Data.OleDb.OleDbCommand("SELECT option,value FROM options", MyConnection)

        Try

            MyConnection.Open()
            MySqlDataReader = MySqlCommand.ExecuteReader
            ' The query has no ORDER BY, so rows come in whatever order the provider returns them,
            ' and the third row's value becomes the password.
            Do While MySqlDataReader.Read
                If IsDBNull(MySqlDataReader("value")) Then
                    myOptions(i) = ""
                Else
                    myOptions(i) = MySqlDataReader("value")
                End If
                i = i + 1
                ' Stopping at three keeps i within myOptions(0) to myOptions(2).
                If i = 3 Then Exit Do
            Loop

            If Not MySqlDataReader Is Nothing Then MySqlDataReader = Nothing
        Catch ex As Exception

            ' After a failure the error is shown, and myOptions(2) may still be Nothing.
            MsgBox(ex.ToString)

        Finally
            If MyConnection.State = ConnectionState.Open Then MyConnection.Close()
        End Try
        ' With fewer than three rows or a failed read, AdminPW is Nothing, so no typed text
        ' matches it.
        AdminPW = myOptions(2)

    End Sub



End Class
