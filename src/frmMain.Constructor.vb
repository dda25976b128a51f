Imports System.Data.SqlClient

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        soundPlayer0 = New DXPlayer(Me)
        ' Sixteen DXPlayer objects are created, numbered 0 to 15, and each is given this form.
        soundPlayer1 = New DXPlayer(Me)
        soundPlayer2 = New DXPlayer(Me)
        soundPlayer3 = New DXPlayer(Me)
        soundPlayer4 = New DXPlayer(Me)
        soundPlayer5 = New DXPlayer(Me)
        soundPlayer6 = New DXPlayer(Me)
        soundPlayer7 = New DXPlayer(Me)
        soundPlayer8 = New DXPlayer(Me)
        soundPlayer9 = New DXPlayer(Me)
        soundPlayer10 = New DXPlayer(Me)
        soundPlayer11 = New DXPlayer(Me)
        soundPlayer12 = New DXPlayer(Me)
        soundPlayer13 = New DXPlayer(Me)
        soundPlayer14 = New DXPlayer(Me)
        soundPlayer15 = New DXPlayer(Me)
        ' A new System.Timers.Timer starts disabled. AutoDJInitialise later enables
        ' timerAutoDJEvents, and CheckForCurrentPlaylist reads timerPlaylistDuration.Enabled.
        timerAutoDJEvents = New System.Timers.Timer
        timerPlaylistDuration = New System.Timers.Timer
        ' Must exist before InitialiseToolTips, AutoDJStart or AutoDJStop set tips on it.
        toolTip1 = New ToolTip
        ' An upper bound of 15 gives each array 16 elements, indices 0 to 15, the same count as
        ' the sound players.
        ReDim ProdFileName(15)
        ReDim ProdType(15)
        ReDim ProdName(15)
        ReDim ProdAdvertiser(15)
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Child components are released only on an explicit Dispose, not when called from the
        ' finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region


End Class
