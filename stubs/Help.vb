' Stand-in for Windows Forms' Help and HelpProvider (the .chm help). Mono 6.8's Help starts its
' help viewer only for ShowHelp(Control, url) and ShowHelp(Control, url, keyword); with a
' HelpNavigator, ShowHelpIndex and HelpProvider's F1 start nothing. Compiled into the program,
' these classes replace Mono's (as stubs/OleDb.vb does) and start the program named by
' MONO_HELP_VIEWER (default chmsee, as Mono) with the help file's path. Only the members the
' program calls are here.
Option Strict On

Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Diagnostics

Namespace Global.System.Windows.Forms

    Public Class Help

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Opens url in the viewer, read from MONO_HELP_VIEWER at each call. Viewers such as xchm
        ''' open at the contents with the index beside it, so the navigator is not passed on.
        ''' Backslashes become "/" because the viewer does not see MONO_IOMAP.
        ''' </summary>
        Public Shared Sub ShowHelp(parent As Control, url As String, navigator As HelpNavigator)
            Dim viewer As String = Environment.GetEnvironmentVariable("MONO_HELP_VIEWER")
            If String.IsNullOrEmpty(viewer) Then viewer = "chmsee"
            Try
                Process.Start(viewer, """" & url.Replace("\"c, "/"c) & """")
            Catch ex As Win32Exception
                MessageBox.Show("The help viewer could not load. Maybe you don't have " & viewer & " installed or haven't set MONO_HELP_VIEWER. The specific error message was: " & ex.Message)
            End Try
        End Sub

        Public Shared Sub ShowHelpIndex(parent As Control, url As String)
            ShowHelp(parent, url, HelpNavigator.Index)
        End Sub
    End Class

    ''' <summary>
    ''' F1 (HelpRequested) on a control given SetShowHelp True, or on any control inside it that
    ''' does not handle it itself, opens HelpNamespace. Mono raises the request on the focused
    ''' control only and does not hand it on to the parent as Windows does, so the controls
    ''' inside are listened to as well.
    ''' </summary>
    Public Class HelpProvider
        Inherits Component

        Private ReadOnly _navigators As New Dictionary(Of Control, HelpNavigator)
        Private ReadOnly _shown As New HashSet(Of Control)

        Public Property HelpNamespace As String

        Public Sub SetHelpNavigator(ctl As Control, navigator As HelpNavigator)
            _navigators(ctl) = navigator
        End Sub

        Public Sub SetShowHelp(ctl As Control, value As Boolean)
            If value Then _shown.Add(ctl) Else _shown.Remove(ctl)
            Listen(ctl)
        End Sub

        Private Sub Listen(ctl As Control)
            RemoveHandler ctl.HelpRequested, AddressOf OnHelpRequested
            AddHandler ctl.HelpRequested, AddressOf OnHelpRequested
            RemoveHandler ctl.ControlAdded, AddressOf OnControlAdded
            AddHandler ctl.ControlAdded, AddressOf OnControlAdded
            For Each child As Control In ctl.Controls
                Listen(child)
            Next
        End Sub

        Private Sub OnControlAdded(sender As Object, e As ControlEventArgs)
            Listen(e.Control)
        End Sub

        Private Sub OnHelpRequested(sender As Object, e As HelpEventArgs)
            If e.Handled OrElse String.IsNullOrEmpty(HelpNamespace) Then Return
            Dim ctl As Control = DirectCast(sender, Control)
            Do Until ctl Is Nothing OrElse _shown.Contains(ctl)
                ctl = ctl.Parent
            Loop
            If ctl Is Nothing Then Return
            Dim navigator As HelpNavigator = HelpNavigator.TableOfContents
            _navigators.TryGetValue(ctl, navigator)
            Help.ShowHelp(ctl, HelpNamespace, navigator)
            e.Handled = True
        End Sub
    End Class

End Namespace
