' Keeps buttons created on a host form, each tagged with its list position, and hands a click's
' tag to frmMain's ProdButtonClick; RemoveButtons detaches and disposes them from the last one
' down.
Imports System.Collections

Public Class buttonArray
    Inherits CollectionBase

    Private ReadOnly HostForm As Form

    Public Function AddNewButton() As Button
        Dim NewButton As New Button
        List.Add(NewButton)
        HostForm.Controls.Add(NewButton)
        NewButton.BringToFront()
        NewButton.Size = New Size(112, 30)
        ' Tag is the zero-based position, so the third button added gets 2.
        NewButton.Tag = Count - 1

        AddHandler NewButton.Click, AddressOf ClickHandler
        Return NewButton
    End Function
    Public Sub New(ByVal host As Form)
        HostForm = host
    End Sub
    Default Public ReadOnly Property Item(ByVal Index As Integer) As Button
        Get
            Return CType(List.Item(Index), Button)
        End Get
    End Property
    Public Sub RemoveButtons()
        Do Until Count = 0
            HostForm.Controls.Remove(Item(Count - 1))
            Item(Count - 1).Dispose()
            List.RemoveAt(Count - 1)
        Loop
    End Sub
    Public Sub ClickHandler(ByVal sender As Object, ByVal e As EventArgs)
        Dim frm As frmMain
        ' This assignment requires the host form to be a frmMain.
        frm = HostForm
        frm.ProdButtonClick(CShort(CType(sender, Button).Tag))
    End Sub
End Class
