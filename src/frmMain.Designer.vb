Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnPlay = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.Label3 = New System.Windows.Forms.Label
        Me.lvMainList = New System.Windows.Forms.ListView
        Me.ColumnHeaderTitle = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderArtist = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderAlbum = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderGenre = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderYear = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderTime = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderFileName = New System.Windows.Forms.ColumnHeader
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lvCustomPlaylist = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.btnPause = New System.Windows.Forms.Button
        Me.btnForward = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.LVImmediatePlaylist = New System.Windows.Forms.ListView
        Me.Title = New System.Windows.Forms.ColumnHeader
        Me.Artist = New System.Windows.Forms.ColumnHeader
        Me.Album = New System.Windows.Forms.ColumnHeader
        Me.Type = New System.Windows.Forms.ColumnHeader
        Me.Advertiser = New System.Windows.Forms.ColumnHeader
        Me.Duration = New System.Windows.Forms.ColumnHeader
        Me.Path = New System.Windows.Forms.ColumnHeader
        Me.lblTitle = New System.Windows.Forms.Label
        Me.btnA = New System.Windows.Forms.Button
        Me.btnB = New System.Windows.Forms.Button
        Me.btnC = New System.Windows.Forms.Button
        Me.btnD = New System.Windows.Forms.Button
        Me.btnE = New System.Windows.Forms.Button
        Me.btnF = New System.Windows.Forms.Button
        Me.btnG = New System.Windows.Forms.Button
        Me.btnH = New System.Windows.Forms.Button
        Me.btnI = New System.Windows.Forms.Button
        Me.btnJ = New System.Windows.Forms.Button
        Me.btnK = New System.Windows.Forms.Button
        Me.bntL = New System.Windows.Forms.Button
        Me.btnM = New System.Windows.Forms.Button
        Me.btnN = New System.Windows.Forms.Button
        Me.btnO = New System.Windows.Forms.Button
        Me.btnP = New System.Windows.Forms.Button
        Me.btnQ = New System.Windows.Forms.Button
        Me.btnR = New System.Windows.Forms.Button
        Me.btnS = New System.Windows.Forms.Button
        Me.btnT = New System.Windows.Forms.Button
        Me.btnU = New System.Windows.Forms.Button
        Me.btnV = New System.Windows.Forms.Button
        Me.btnW = New System.Windows.Forms.Button
        Me.btnY = New System.Windows.Forms.Button
        Me.btnX = New System.Windows.Forms.Button
        Me.btnZ = New System.Windows.Forms.Button
        Me.btnAutoDJ = New System.Windows.Forms.Button
        Me.lblArtist = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnBreak = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnNewPlaylist = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.editPlaylistName = New System.Windows.Forms.TextBox
        Me.editDescription = New System.Windows.Forms.TextBox
        Me.lbPlaylists = New System.Windows.Forms.ListBox
        Me.DatePicker = New System.Windows.Forms.DateTimePicker
        Me.btnFinished = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblTotalTime = New System.Windows.Forms.Label
        Me.lblTrackCount = New System.Windows.Forms.Label
        Me.lblPlaylistName = New System.Windows.Forms.Label
        Me.btnAllMusic = New System.Windows.Forms.Button
        Me.btnRemovePlaylist = New System.Windows.Forms.Button
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.chkShuffle = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.chkAutoPlay = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TimePicker = New System.Windows.Forms.DateTimePicker
        Me.btnAddToPlaylist = New System.Windows.Forms.Button
        Me.btnRemoveFromPlaylist = New System.Windows.Forms.Button
        Me.lblAutoDJ = New System.Windows.Forms.Label
        Me.lblPassword = New System.Windows.Forms.Label
        Me.editPassword = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblTracksSelected = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer
        Me.timerStartPlay = New System.Windows.Forms.Timer(Me.components)
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.RefreshMusicDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProductionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PlaylistsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditPlaylistsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DisplayPlaylistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AllMusicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomPlaylistToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PlaylistScheduleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LogsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MusicLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommercialLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutRadioMachineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProgressBarAutoDJ = New System.Windows.Forms.ProgressBar
        Me.lblCountdown = New System.Windows.Forms.Label
        Me.timerShowPanel = New System.Windows.Forms.Timer(Me.components)
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.MediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPlay
        '
        Me.btnPlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlay.ForeColor = System.Drawing.Color.Green
        Me.btnPlay.Location = New System.Drawing.Point(341, 42)
        Me.btnPlay.Name = "btnPlay"
        Me.btnPlay.Size = New System.Drawing.Size(96, 96)
        Me.btnPlay.TabIndex = 7
        Me.btnPlay.Text = "Play"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "0:00"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(271, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "0:00"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TrackBar1
        '
        Me.TrackBar1.LargeChange = 1
        Me.TrackBar1.Location = New System.Drawing.Point(24, 82)
        Me.TrackBar1.Maximum = 1000
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(288, 45)
        Me.TrackBar1.TabIndex = 100
        Me.TrackBar1.TabStop = False
        Me.TrackBar1.TickFrequency = 20
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lvMainList
        '
        Me.lvMainList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderTitle, Me.ColumnHeaderArtist, Me.ColumnHeaderAlbum, Me.ColumnHeaderGenre, Me.ColumnHeaderYear, Me.ColumnHeaderTime, Me.ColumnHeaderFileName})
        Me.lvMainList.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lvMainList.FullRowSelect = True
        Me.lvMainList.Location = New System.Drawing.Point(8, 218)
        Me.lvMainList.MultiSelect = False
        Me.lvMainList.Name = "lvMainList"
        Me.lvMainList.Size = New System.Drawing.Size(520, 322)
        Me.lvMainList.TabIndex = 1
        Me.lvMainList.UseCompatibleStateImageBehavior = False
        Me.lvMainList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderTitle
        '
        Me.ColumnHeaderTitle.Text = "Title"
        Me.ColumnHeaderTitle.Width = 140
        '
        'ColumnHeaderArtist
        '
        Me.ColumnHeaderArtist.Text = "Artist"
        Me.ColumnHeaderArtist.Width = 138
        '
        'ColumnHeaderAlbum
        '
        Me.ColumnHeaderAlbum.Text = "Album"
        Me.ColumnHeaderAlbum.Width = 120
        '
        'ColumnHeaderGenre
        '
        Me.ColumnHeaderGenre.Text = "Genre"
        Me.ColumnHeaderGenre.Width = 70
        '
        'ColumnHeaderYear
        '
        Me.ColumnHeaderYear.Text = "Year"
        Me.ColumnHeaderYear.Width = 38
        '
        'ColumnHeaderTime
        '
        Me.ColumnHeaderTime.Text = "Time"
        Me.ColumnHeaderTime.Width = 40
        '
        'ColumnHeaderFileName
        '
        Me.ColumnHeaderFileName.Text = "FileName"
        Me.ColumnHeaderFileName.Width = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(204, 48)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem2.Text = "Add Track to Playing Next List"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem3.Text = "Delete File From Computer"
        Me.ToolStripMenuItem3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(672, 314)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(49, 30)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'lvCustomPlaylist
        '
        Me.lvCustomPlaylist.AllowDrop = True
        Me.lvCustomPlaylist.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.lvCustomPlaylist.FullRowSelect = True
        Me.lvCustomPlaylist.Location = New System.Drawing.Point(536, 218)
        Me.lvCustomPlaylist.Name = "lvCustomPlaylist"
        Me.lvCustomPlaylist.Size = New System.Drawing.Size(254, 303)
        Me.lvCustomPlaylist.TabIndex = 52
        Me.lvCustomPlaylist.UseCompatibleStateImageBehavior = False
        Me.lvCustomPlaylist.View = System.Windows.Forms.View.Details
        Me.lvCustomPlaylist.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Title"
        Me.ColumnHeader1.Width = 140
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Artist"
        Me.ColumnHeader2.Width = 138
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Album"
        Me.ColumnHeader3.Width = 120
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Genre"
        Me.ColumnHeader4.Width = 70
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Year"
        Me.ColumnHeader5.Width = 38
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Time"
        Me.ColumnHeader6.Width = 40
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "FileName"
        Me.ColumnHeader7.Width = 10
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 38)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(322, 100)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(488, 186)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(88, 16)
        Me.RadioButton1.TabIndex = 2
        Me.RadioButton1.Text = "Commercials"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(576, 186)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(80, 16)
        Me.RadioButton2.TabIndex = 3
        Me.RadioButton2.Text = "Station ID's"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(656, 186)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(62, 16)
        Me.RadioButton3.TabIndex = 4
        Me.RadioButton3.Text = "Trailers"
        '
        'btnPause
        '
        Me.btnPause.Location = New System.Drawing.Point(94, 114)
        Me.btnPause.Name = "btnPause"
        Me.btnPause.Size = New System.Drawing.Size(40, 16)
        Me.btnPause.TabIndex = 10
        Me.btnPause.Text = "||"
        '
        'btnForward
        '
        Me.btnForward.Location = New System.Drawing.Point(202, 114)
        Me.btnForward.Name = "btnForward"
        Me.btnForward.Size = New System.Drawing.Size(40, 16)
        Me.btnForward.TabIndex = 12
        Me.btnForward.Text = ">>|"
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(158, 114)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(40, 16)
        Me.btnBack.TabIndex = 11
        Me.btnBack.Text = "|<<"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(34, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(328, 16)
        Me.Label5.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(5, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(320, 16)
        Me.Label4.TabIndex = 1
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 42)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(408, 16)
        Me.ProgressBar1.TabIndex = 0
        '
        'LVImmediatePlaylist
        '
        Me.LVImmediatePlaylist.AllowDrop = True
        Me.LVImmediatePlaylist.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Title, Me.Artist, Me.Album, Me.Type, Me.Advertiser, Me.Duration, Me.Path})
        Me.LVImmediatePlaylist.FullRowSelect = True
        Me.LVImmediatePlaylist.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LVImmediatePlaylist.Location = New System.Drawing.Point(448, 42)
        Me.LVImmediatePlaylist.MultiSelect = False
        Me.LVImmediatePlaylist.Name = "LVImmediatePlaylist"
        Me.LVImmediatePlaylist.Size = New System.Drawing.Size(336, 136)
        Me.LVImmediatePlaylist.TabIndex = 6
        Me.LVImmediatePlaylist.UseCompatibleStateImageBehavior = False
        Me.LVImmediatePlaylist.View = System.Windows.Forms.View.Details
        '
        'Title
        '
        Me.Title.Width = 190
        '
        'Artist
        '
        Me.Artist.Width = 125
        '
        'Album
        '
        Me.Album.Width = 0
        '
        'Type
        '
        Me.Type.Width = 0
        '
        'Advertiser
        '
        Me.Advertiser.Width = 0
        '
        'Duration
        '
        Me.Duration.Text = "Time"
        Me.Duration.Width = 0
        '
        'Path
        '
        Me.Path.Width = 0
        '
        'lblTitle
        '
        Me.lblTitle.AutoEllipsis = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblTitle.Location = New System.Drawing.Point(10, 46)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(314, 16)
        Me.lblTitle.TabIndex = 22
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnA
        '
        Me.btnA.Location = New System.Drawing.Point(8, 180)
        Me.btnA.Name = "btnA"
        Me.btnA.Size = New System.Drawing.Size(18, 18)
        Me.btnA.TabIndex = 15
        Me.btnA.Text = "A"
        '
        'btnB
        '
        Me.btnB.Location = New System.Drawing.Point(26, 180)
        Me.btnB.Name = "btnB"
        Me.btnB.Size = New System.Drawing.Size(18, 18)
        Me.btnB.TabIndex = 16
        Me.btnB.Text = "B"
        '
        'btnC
        '
        Me.btnC.Location = New System.Drawing.Point(44, 180)
        Me.btnC.Name = "btnC"
        Me.btnC.Size = New System.Drawing.Size(18, 18)
        Me.btnC.TabIndex = 17
        Me.btnC.Text = "C"
        '
        'btnD
        '
        Me.btnD.Location = New System.Drawing.Point(62, 180)
        Me.btnD.Name = "btnD"
        Me.btnD.Size = New System.Drawing.Size(18, 18)
        Me.btnD.TabIndex = 18
        Me.btnD.Text = "D"
        '
        'btnE
        '
        Me.btnE.Location = New System.Drawing.Point(80, 180)
        Me.btnE.Name = "btnE"
        Me.btnE.Size = New System.Drawing.Size(18, 18)
        Me.btnE.TabIndex = 19
        Me.btnE.Text = "E"
        '
        'btnF
        '
        Me.btnF.Location = New System.Drawing.Point(98, 180)
        Me.btnF.Name = "btnF"
        Me.btnF.Size = New System.Drawing.Size(18, 18)
        Me.btnF.TabIndex = 20
        Me.btnF.Text = "F"
        '
        'btnG
        '
        Me.btnG.Location = New System.Drawing.Point(116, 180)
        Me.btnG.Name = "btnG"
        Me.btnG.Size = New System.Drawing.Size(18, 18)
        Me.btnG.TabIndex = 21
        Me.btnG.Text = "G"
        '
        'btnH
        '
        Me.btnH.Location = New System.Drawing.Point(134, 180)
        Me.btnH.Name = "btnH"
        Me.btnH.Size = New System.Drawing.Size(18, 18)
        Me.btnH.TabIndex = 22
        Me.btnH.Text = "H"
        '
        'btnI
        '
        Me.btnI.Location = New System.Drawing.Point(152, 180)
        Me.btnI.Name = "btnI"
        Me.btnI.Size = New System.Drawing.Size(18, 18)
        Me.btnI.TabIndex = 23
        Me.btnI.Text = "I"
        '
        'btnJ
        '
        Me.btnJ.Location = New System.Drawing.Point(170, 180)
        Me.btnJ.Name = "btnJ"
        Me.btnJ.Size = New System.Drawing.Size(18, 18)
        Me.btnJ.TabIndex = 24
        Me.btnJ.Text = "J"
        '
        'btnK
        '
        Me.btnK.Location = New System.Drawing.Point(188, 180)
        Me.btnK.Name = "btnK"
        Me.btnK.Size = New System.Drawing.Size(18, 18)
        Me.btnK.TabIndex = 25
        Me.btnK.Text = "K"
        '
        'bntL
        '
        Me.bntL.Location = New System.Drawing.Point(206, 180)
        Me.bntL.Name = "bntL"
        Me.bntL.Size = New System.Drawing.Size(18, 18)
        Me.bntL.TabIndex = 26
        Me.bntL.Text = "L"
        '
        'btnM
        '
        Me.btnM.Location = New System.Drawing.Point(224, 180)
        Me.btnM.Name = "btnM"
        Me.btnM.Size = New System.Drawing.Size(18, 18)
        Me.btnM.TabIndex = 27
        Me.btnM.Text = "M"
        '
        'btnN
        '
        Me.btnN.Location = New System.Drawing.Point(242, 180)
        Me.btnN.Name = "btnN"
        Me.btnN.Size = New System.Drawing.Size(18, 18)
        Me.btnN.TabIndex = 28
        Me.btnN.Text = "N"
        '
        'btnO
        '
        Me.btnO.Location = New System.Drawing.Point(260, 180)
        Me.btnO.Name = "btnO"
        Me.btnO.Size = New System.Drawing.Size(18, 18)
        Me.btnO.TabIndex = 29
        Me.btnO.Text = "O"
        '
        'btnP
        '
        Me.btnP.Location = New System.Drawing.Point(278, 180)
        Me.btnP.Name = "btnP"
        Me.btnP.Size = New System.Drawing.Size(18, 18)
        Me.btnP.TabIndex = 30
        Me.btnP.Text = "P"
        '
        'btnQ
        '
        Me.btnQ.Location = New System.Drawing.Point(296, 180)
        Me.btnQ.Name = "btnQ"
        Me.btnQ.Size = New System.Drawing.Size(18, 18)
        Me.btnQ.TabIndex = 31
        Me.btnQ.Text = "Q"
        '
        'btnR
        '
        Me.btnR.Location = New System.Drawing.Point(314, 180)
        Me.btnR.Name = "btnR"
        Me.btnR.Size = New System.Drawing.Size(18, 18)
        Me.btnR.TabIndex = 32
        Me.btnR.Text = "R"
        '
        'btnS
        '
        Me.btnS.Location = New System.Drawing.Point(332, 180)
        Me.btnS.Name = "btnS"
        Me.btnS.Size = New System.Drawing.Size(18, 18)
        Me.btnS.TabIndex = 33
        Me.btnS.Text = "S"
        '
        'btnT
        '
        Me.btnT.Location = New System.Drawing.Point(350, 180)
        Me.btnT.Name = "btnT"
        Me.btnT.Size = New System.Drawing.Size(18, 18)
        Me.btnT.TabIndex = 34
        Me.btnT.Text = "T"
        '
        'btnU
        '
        Me.btnU.Location = New System.Drawing.Point(368, 180)
        Me.btnU.Name = "btnU"
        Me.btnU.Size = New System.Drawing.Size(18, 18)
        Me.btnU.TabIndex = 35
        Me.btnU.Text = "U"
        '
        'btnV
        '
        Me.btnV.Location = New System.Drawing.Point(386, 180)
        Me.btnV.Name = "btnV"
        Me.btnV.Size = New System.Drawing.Size(18, 18)
        Me.btnV.TabIndex = 36
        Me.btnV.Text = "V"
        '
        'btnW
        '
        Me.btnW.Location = New System.Drawing.Point(404, 180)
        Me.btnW.Name = "btnW"
        Me.btnW.Size = New System.Drawing.Size(18, 18)
        Me.btnW.TabIndex = 37
        Me.btnW.Text = "W"
        '
        'btnY
        '
        Me.btnY.Location = New System.Drawing.Point(440, 180)
        Me.btnY.Name = "btnY"
        Me.btnY.Size = New System.Drawing.Size(18, 18)
        Me.btnY.TabIndex = 39
        Me.btnY.Text = "Y"
        '
        'btnX
        '
        Me.btnX.Location = New System.Drawing.Point(422, 180)
        Me.btnX.Name = "btnX"
        Me.btnX.Size = New System.Drawing.Size(18, 18)
        Me.btnX.TabIndex = 38
        Me.btnX.Text = "X"
        '
        'btnZ
        '
        Me.btnZ.Location = New System.Drawing.Point(458, 180)
        Me.btnZ.Name = "btnZ"
        Me.btnZ.Size = New System.Drawing.Size(18, 18)
        Me.btnZ.TabIndex = 40
        Me.btnZ.Text = "Z"
        '
        'btnAutoDJ
        '
        Me.btnAutoDJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAutoDJ.ForeColor = System.Drawing.Color.Blue
        Me.btnAutoDJ.Location = New System.Drawing.Point(8, 142)
        Me.btnAutoDJ.Name = "btnAutoDJ"
        Me.btnAutoDJ.Size = New System.Drawing.Size(80, 34)
        Me.btnAutoDJ.TabIndex = 9
        Me.btnAutoDJ.Text = "Start Auto DJ"
        '
        'lblArtist
        '
        Me.lblArtist.AutoEllipsis = True
        Me.lblArtist.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtist.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblArtist.Location = New System.Drawing.Point(52, 66)
        Me.lblArtist.Name = "lblArtist"
        Me.lblArtist.Size = New System.Drawing.Size(224, 16)
        Me.lblArtist.TabIndex = 22
        Me.lblArtist.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(528, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(176, 14)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Playing next..."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'btnBreak
        '
        Me.btnBreak.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBreak.ForeColor = System.Drawing.Color.Blue
        Me.btnBreak.Location = New System.Drawing.Point(341, 144)
        Me.btnBreak.Name = "btnBreak"
        Me.btnBreak.Size = New System.Drawing.Size(96, 32)
        Me.btnBreak.TabIndex = 8
        Me.btnBreak.Text = "Break"
        '
        'txtSearch
        '
        Me.txtSearch.AcceptsReturn = True
        Me.txtSearch.Location = New System.Drawing.Point(125, 148)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(100, 20)
        Me.txtSearch.TabIndex = 13
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(229, 148)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(64, 20)
        Me.btnSearch.TabIndex = 14
        Me.btnSearch.Text = "Search"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Location = New System.Drawing.Point(42, 330)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(424, 80)
        Me.Panel1.TabIndex = 27
        '
        'btnNewPlaylist
        '
        Me.btnNewPlaylist.Location = New System.Drawing.Point(494, 182)
        Me.btnNewPlaylist.Name = "btnNewPlaylist"
        Me.btnNewPlaylist.Size = New System.Drawing.Size(106, 32)
        Me.btnNewPlaylist.TabIndex = 49
        Me.btnNewPlaylist.Text = "Create a New Playlist"
        Me.btnNewPlaylist.Visible = False
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(462, 114)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 20)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "from"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label8.Visible = False
        '
        'editPlaylistName
        '
        Me.editPlaylistName.Location = New System.Drawing.Point(448, 42)
        Me.editPlaylistName.MaxLength = 100
        Me.editPlaylistName.Name = "editPlaylistName"
        Me.editPlaylistName.Size = New System.Drawing.Size(184, 20)
        Me.editPlaylistName.TabIndex = 43
        Me.editPlaylistName.Visible = False
        '
        'editDescription
        '
        Me.editDescription.Location = New System.Drawing.Point(448, 138)
        Me.editDescription.MaxLength = 100
        Me.editDescription.Multiline = True
        Me.editDescription.Name = "editDescription"
        Me.editDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.editDescription.Size = New System.Drawing.Size(230, 40)
        Me.editDescription.TabIndex = 47
        Me.editDescription.Visible = False
        '
        'lbPlaylists
        '
        Me.lbPlaylists.Location = New System.Drawing.Point(448, 42)
        Me.lbPlaylists.Name = "lbPlaylists"
        Me.lbPlaylists.Size = New System.Drawing.Size(206, 69)
        Me.lbPlaylists.TabIndex = 42
        Me.lbPlaylists.Visible = False
        '
        'DatePicker
        '
        Me.DatePicker.Location = New System.Drawing.Point(492, 114)
        Me.DatePicker.Name = "DatePicker"
        Me.DatePicker.Size = New System.Drawing.Size(184, 20)
        Me.DatePicker.TabIndex = 45
        Me.DatePicker.Visible = False
        '
        'btnFinished
        '
        Me.btnFinished.Location = New System.Drawing.Point(724, 182)
        Me.btnFinished.Name = "btnFinished"
        Me.btnFinished.Size = New System.Drawing.Size(60, 32)
        Me.btnFinished.TabIndex = 51
        Me.btnFinished.Text = "Finished"
        Me.btnFinished.Visible = False
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(384, 138)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 16)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Description:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Visible = False
        '
        'lblTotalTime
        '
        Me.lblTotalTime.Location = New System.Drawing.Point(682, 524)
        Me.lblTotalTime.Name = "lblTotalTime"
        Me.lblTotalTime.Size = New System.Drawing.Size(104, 16)
        Me.lblTotalTime.TabIndex = 43
        Me.lblTotalTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotalTime.Visible = False
        '
        'lblTrackCount
        '
        Me.lblTrackCount.Location = New System.Drawing.Point(534, 524)
        Me.lblTrackCount.Name = "lblTrackCount"
        Me.lblTrackCount.Size = New System.Drawing.Size(128, 16)
        Me.lblTrackCount.TabIndex = 44
        Me.lblTrackCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTrackCount.Visible = False
        '
        'lblPlaylistName
        '
        Me.lblPlaylistName.ForeColor = System.Drawing.Color.Blue
        Me.lblPlaylistName.Location = New System.Drawing.Point(-2, 202)
        Me.lblPlaylistName.Name = "lblPlaylistName"
        Me.lblPlaylistName.Size = New System.Drawing.Size(292, 14)
        Me.lblPlaylistName.TabIndex = 45
        Me.lblPlaylistName.Text = "All Music"
        Me.lblPlaylistName.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'btnAllMusic
        '
        Me.btnAllMusic.ForeColor = System.Drawing.Color.Red
        Me.btnAllMusic.Location = New System.Drawing.Point(341, 199)
        Me.btnAllMusic.Name = "btnAllMusic"
        Me.btnAllMusic.Size = New System.Drawing.Size(96, 18)
        Me.btnAllMusic.TabIndex = 41
        Me.btnAllMusic.Text = "Show All Music"
        Me.btnAllMusic.Visible = False
        '
        'btnRemovePlaylist
        '
        Me.btnRemovePlaylist.Location = New System.Drawing.Point(672, 42)
        Me.btnRemovePlaylist.Name = "btnRemovePlaylist"
        Me.btnRemovePlaylist.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnRemovePlaylist.Size = New System.Drawing.Size(94, 22)
        Me.btnRemovePlaylist.TabIndex = 55
        Me.btnRemovePlaylist.Text = "Remove Playlist"
        Me.btnRemovePlaylist.Visible = False
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(614, 182)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(96, 32)
        Me.btnBrowse.TabIndex = 50
        Me.btnBrowse.Text = "Search For Files"
        Me.btnBrowse.Visible = False
        '
        'chkShuffle
        '
        Me.chkShuffle.Location = New System.Drawing.Point(694, 148)
        Me.chkShuffle.Name = "chkShuffle"
        Me.chkShuffle.Size = New System.Drawing.Size(84, 18)
        Me.chkShuffle.TabIndex = 48
        Me.chkShuffle.Text = "Shuffle Play"
        Me.chkShuffle.Visible = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(400, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Playlist:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Visible = False
        '
        'chkAutoPlay
        '
        Me.chkAutoPlay.Location = New System.Drawing.Point(352, 114)
        Me.chkAutoPlay.Name = "chkAutoPlay"
        Me.chkAutoPlay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAutoPlay.Size = New System.Drawing.Size(110, 20)
        Me.chkAutoPlay.TabIndex = 44
        Me.chkAutoPlay.Text = "Play Weekly "
        Me.chkAutoPlay.Visible = False
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(676, 114)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(18, 20)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "at"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label10.Visible = False
        '
        'TimePicker
        '
        Me.TimePicker.CustomFormat = "hh:mm tt"
        Me.TimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TimePicker.Location = New System.Drawing.Point(696, 114)
        Me.TimePicker.Name = "TimePicker"
        Me.TimePicker.ShowUpDown = True
        Me.TimePicker.Size = New System.Drawing.Size(78, 20)
        Me.TimePicker.TabIndex = 46
        Me.TimePicker.Visible = False
        '
        'btnAddToPlaylist
        '
        Me.btnAddToPlaylist.Image = CType(resources.GetObject("btnAddToPlaylist.Image"), System.Drawing.Image)
        Me.btnAddToPlaylist.Location = New System.Drawing.Point(484, 342)
        Me.btnAddToPlaylist.Name = "btnAddToPlaylist"
        Me.btnAddToPlaylist.Size = New System.Drawing.Size(48, 20)
        Me.btnAddToPlaylist.TabIndex = 53
        Me.btnAddToPlaylist.Visible = False
        '
        'btnRemoveFromPlaylist
        '
        Me.btnRemoveFromPlaylist.Image = CType(resources.GetObject("btnRemoveFromPlaylist.Image"), System.Drawing.Image)
        Me.btnRemoveFromPlaylist.Location = New System.Drawing.Point(484, 368)
        Me.btnRemoveFromPlaylist.Name = "btnRemoveFromPlaylist"
        Me.btnRemoveFromPlaylist.Size = New System.Drawing.Size(48, 20)
        Me.btnRemoveFromPlaylist.TabIndex = 54
        Me.btnRemoveFromPlaylist.Visible = False
        '
        'lblAutoDJ
        '
        Me.lblAutoDJ.AutoEllipsis = True
        Me.lblAutoDJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoDJ.ForeColor = System.Drawing.Color.Red
        Me.lblAutoDJ.Location = New System.Drawing.Point(128, 28)
        Me.lblAutoDJ.Name = "lblAutoDJ"
        Me.lblAutoDJ.Size = New System.Drawing.Size(448, 13)
        Me.lblAutoDJ.TabIndex = 54
        Me.lblAutoDJ.Text = "Auto DJ Now Playing"
        Me.lblAutoDJ.Visible = False
        '
        'lblPassword
        '
        Me.lblPassword.Location = New System.Drawing.Point(384, 70)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(64, 20)
        Me.lblPassword.TabIndex = 102
        Me.lblPassword.Text = "Password:"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPassword.Visible = False
        '
        'editPassword
        '
        Me.editPassword.Location = New System.Drawing.Point(448, 70)
        Me.editPassword.MaxLength = 50
        Me.editPassword.Name = "editPassword"
        Me.editPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.editPassword.Size = New System.Drawing.Size(138, 20)
        Me.editPassword.TabIndex = 44
        Me.editPassword.Visible = False
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(594, 70)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 20)
        Me.Label12.TabIndex = 103
        Me.Label12.Text = "(optional)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.Visible = False
        '
        'lblTracksSelected
        '
        Me.lblTracksSelected.Location = New System.Drawing.Point(482, 288)
        Me.lblTracksSelected.Name = "lblTracksSelected"
        Me.lblTracksSelected.Size = New System.Drawing.Size(52, 46)
        Me.lblTracksSelected.TabIndex = 104
        Me.lblTracksSelected.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTracksSelected.Visible = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'MediaPlayer1
        '
        Me.MediaPlayer1.Enabled = True
        Me.MediaPlayer1.Location = New System.Drawing.Point(12, 240)
        Me.MediaPlayer1.Name = "MediaPlayer1"
        Me.MediaPlayer1.OcxState = CType(resources.GetObject("MediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MediaPlayer1.Size = New System.Drawing.Size(75, 23)
        Me.MediaPlayer1.TabIndex = 105
        Me.MediaPlayer1.TabStop = False
        Me.MediaPlayer1.Visible = False
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(348, 264)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(75, 23)
        Me.AxWindowsMediaPlayer1.TabIndex = 105
        Me.AxWindowsMediaPlayer1.Visible = False
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(720, 186)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(84, 16)
        Me.RadioButton4.TabIndex = 4
        Me.RadioButton4.Text = "Sound FX"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.PlaylistsToolStripMenuItem, Me.LogsToolStripMenuItem, Me.HelpToolStripMenuItem, Me.HelpToolStripMenuItem1})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(794, 24)
        Me.MainMenu1.TabIndex = 106
        Me.MainMenu1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshMusicDatabaseToolStripMenuItem, Me.ProductionsToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(35, 20)
        Me.ToolStripMenuItem1.Text = "File"
        '
        'RefreshMusicDatabaseToolStripMenuItem
        '
        Me.RefreshMusicDatabaseToolStripMenuItem.Name = "RefreshMusicDatabaseToolStripMenuItem"
        Me.RefreshMusicDatabaseToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.RefreshMusicDatabaseToolStripMenuItem.Text = "Refresh Music Database"
        '
        'ProductionsToolStripMenuItem
        '
        Me.ProductionsToolStripMenuItem.Name = "ProductionsToolStripMenuItem"
        Me.ProductionsToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ProductionsToolStripMenuItem.Text = "Productions"
        '
        'PlaylistsToolStripMenuItem
        '
        Me.PlaylistsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditPlaylistsToolStripMenuItem, Me.DisplayPlaylistToolStripMenuItem, Me.PlaylistScheduleToolStripMenuItem})
        Me.PlaylistsToolStripMenuItem.Name = "PlaylistsToolStripMenuItem"
        Me.PlaylistsToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.PlaylistsToolStripMenuItem.Text = "Playlists"
        '
        'EditPlaylistsToolStripMenuItem
        '
        Me.EditPlaylistsToolStripMenuItem.Name = "EditPlaylistsToolStripMenuItem"
        Me.EditPlaylistsToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.EditPlaylistsToolStripMenuItem.Text = "Edit Playlists"
        '
        'DisplayPlaylistToolStripMenuItem
        '
        Me.DisplayPlaylistToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AllMusicToolStripMenuItem, Me.CustomPlaylistToolStripMenuItem})
        Me.DisplayPlaylistToolStripMenuItem.Name = "DisplayPlaylistToolStripMenuItem"
        Me.DisplayPlaylistToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.DisplayPlaylistToolStripMenuItem.Text = "Display Playlist"
        '
        'AllMusicToolStripMenuItem
        '
        Me.AllMusicToolStripMenuItem.Name = "AllMusicToolStripMenuItem"
        Me.AllMusicToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.AllMusicToolStripMenuItem.Text = "All Music"
        '
        'CustomPlaylistToolStripMenuItem
        '
        Me.CustomPlaylistToolStripMenuItem.Name = "CustomPlaylistToolStripMenuItem"
        Me.CustomPlaylistToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.CustomPlaylistToolStripMenuItem.Text = "Custom Playlist"
        '
        'PlaylistScheduleToolStripMenuItem
        '
        Me.PlaylistScheduleToolStripMenuItem.Name = "PlaylistScheduleToolStripMenuItem"
        Me.PlaylistScheduleToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.PlaylistScheduleToolStripMenuItem.Text = "Playlist Schedule"
        '
        'LogsToolStripMenuItem
        '
        Me.LogsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MusicLogToolStripMenuItem, Me.CommercialLogToolStripMenuItem})
        Me.LogsToolStripMenuItem.Name = "LogsToolStripMenuItem"
        Me.LogsToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.LogsToolStripMenuItem.Text = "Logs"
        '
        'MusicLogToolStripMenuItem
        '
        Me.MusicLogToolStripMenuItem.Name = "MusicLogToolStripMenuItem"
        Me.MusicLogToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.MusicLogToolStripMenuItem.Text = "Music Log"
        '
        'CommercialLogToolStripMenuItem
        '
        Me.CommercialLogToolStripMenuItem.Name = "CommercialLogToolStripMenuItem"
        Me.CommercialLogToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.CommercialLogToolStripMenuItem.Text = "Commercial Log"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowOptionsToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.HelpToolStripMenuItem.Text = "Options"
        '
        'ShowOptionsToolStripMenuItem
        '
        Me.ShowOptionsToolStripMenuItem.Name = "ShowOptionsToolStripMenuItem"
        Me.ShowOptionsToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ShowOptionsToolStripMenuItem.Text = "Show Options"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.AboutRadioMachineToolStripMenuItem})
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem1.Text = "Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ContentsToolStripMenuItem.Text = "Contents"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.IndexToolStripMenuItem.Text = "Index"
        '
        'AboutRadioMachineToolStripMenuItem
        '
        Me.AboutRadioMachineToolStripMenuItem.Name = "AboutRadioMachineToolStripMenuItem"
        Me.AboutRadioMachineToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.AboutRadioMachineToolStripMenuItem.Text = "About Radio Machine"
        '
        'ProgressBarAutoDJ
        '
        Me.ProgressBarAutoDJ.Location = New System.Drawing.Point(8, 27)
        Me.ProgressBarAutoDJ.MarqueeAnimationSpeed = 200
        Me.ProgressBarAutoDJ.Name = "ProgressBarAutoDJ"
        Me.ProgressBarAutoDJ.Size = New System.Drawing.Size(114, 15)
        Me.ProgressBarAutoDJ.Step = 3
        Me.ProgressBarAutoDJ.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBarAutoDJ.TabIndex = 107
        Me.ProgressBarAutoDJ.Visible = False
        '
        'lblCountdown
        '
        Me.lblCountdown.AutoEllipsis = True
        Me.lblCountdown.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountdown.Location = New System.Drawing.Point(255, 114)
        Me.lblCountdown.Name = "lblCountdown"
        Me.lblCountdown.Size = New System.Drawing.Size(64, 16)
        Me.lblCountdown.TabIndex = 108
        Me.lblCountdown.Text = "0:00"
        Me.lblCountdown.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'timerShowPanel
        '
        Me.timerShowPanel.Interval = 3000
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(794, 543)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnForward)
        Me.Controls.Add(Me.lblCountdown)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnPause)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Me.lblAutoDJ)
        Me.Controls.Add(Me.ProgressBarAutoDJ)
        Me.Controls.Add(Me.lvCustomPlaylist)
        Me.Controls.Add(Me.lblTrackCount)
        Me.Controls.Add(Me.MediaPlayer1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblTotalTime)
        Me.Controls.Add(Me.lblTracksSelected)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.editPassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.btnRemoveFromPlaylist)
        Me.Controls.Add(Me.btnAddToPlaylist)
        Me.Controls.Add(Me.TimePicker)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.chkAutoPlay)
        Me.Controls.Add(Me.chkShuffle)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.btnRemovePlaylist)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnAllMusic)
        Me.Controls.Add(Me.btnFinished)
        Me.Controls.Add(Me.DatePicker)
        Me.Controls.Add(Me.editDescription)
        Me.Controls.Add(Me.editPlaylistName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnNewPlaylist)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblArtist)
        Me.Controls.Add(Me.btnA)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.lvMainList)
        Me.Controls.Add(Me.btnPlay)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnB)
        Me.Controls.Add(Me.btnC)
        Me.Controls.Add(Me.btnD)
        Me.Controls.Add(Me.btnE)
        Me.Controls.Add(Me.btnF)
        Me.Controls.Add(Me.btnG)
        Me.Controls.Add(Me.btnH)
        Me.Controls.Add(Me.btnI)
        Me.Controls.Add(Me.btnJ)
        Me.Controls.Add(Me.btnK)
        Me.Controls.Add(Me.bntL)
        Me.Controls.Add(Me.btnM)
        Me.Controls.Add(Me.btnN)
        Me.Controls.Add(Me.btnO)
        Me.Controls.Add(Me.btnP)
        Me.Controls.Add(Me.btnQ)
        Me.Controls.Add(Me.btnR)
        Me.Controls.Add(Me.btnS)
        Me.Controls.Add(Me.btnT)
        Me.Controls.Add(Me.btnU)
        Me.Controls.Add(Me.btnV)
        Me.Controls.Add(Me.btnW)
        Me.Controls.Add(Me.btnY)
        Me.Controls.Add(Me.btnX)
        Me.Controls.Add(Me.btnZ)
        Me.Controls.Add(Me.btnAutoDJ)
        Me.Controls.Add(Me.lbPlaylists)
        Me.Controls.Add(Me.btnBreak)
        Me.Controls.Add(Me.lblPlaylistName)
        Me.Controls.Add(Me.LVImmediatePlaylist)
        Me.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.Controls.Add(Me.RadioButton4)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MainMenu1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Radio Machine"
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.MediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
