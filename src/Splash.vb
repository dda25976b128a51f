''' <summary>
''' On load, shows the application title from the assembly info in the title label.
''' </summary>
Public Class Splash

    Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTitle.Text = My.Application.Info.Title
    End Sub

End Class
