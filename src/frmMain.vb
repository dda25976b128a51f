Option Explicit On

Imports System.Runtime.InteropServices
Imports System.IO
Imports System.ComponentModel
Imports System.Threading
Imports ShazamMP3


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This is declared without WithEvents, so any events raised by the button array cannot be
    ''' bound with Handles clauses on this form.
    ''' </summary>
    Private MyControlArray As buttonArray
    ''' <summary>
    ''' Playlists1 and Playlists3 are separate references of the same type and stay Nothing until
    ''' assigned. Because they lack WithEvents, no handler on this form can be bound to them with a
    ''' Handles clause.
    ''' </summary>
    Private Playlists1 As Playlists
    Private Playlists3 As Playlists
    ''' <summary>
    ''' The music and production AutoDJ objects are two independent fields of different types. Like
    ''' the playlist collections, they are Nothing until created and cannot raise events into
    ''' Handles clauses here.
    ''' </summary>
    Private AutoDJMusic As AutoDJ_Music
    Private AutoDJProductions As AutoDJ_Productions
    ''' <summary>
    ''' The field has the same name as its type, so reading Banner in this class's code means this
    ''' instance field.
    ''' </summary>
    Private Banner As Banner
    ''' <summary>
    ''' This container is declared Private and without WithEvents, unlike the controls below, and it
    ''' holds Nothing until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control visible to any code in the same assembly. WithEvents lets methods
    ''' attach with Handles clauses, and assigning a new object to the field moves those handlers
    ''' from the old object to the new one.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its name, this is a MenuStrip, so its entries are ToolStripMenuItem objects, as the
    ''' fields below are.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshMusicDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnForward As System.Windows.Forms.Button
    Friend WithEvents btnPlay As System.Windows.Forms.Button
    Friend WithEvents btnPause As System.Windows.Forms.Button
    ''' <summary>
    ''' The header names on the main list's columns say nothing about the display order of the
    ''' columns. That order is whatever order the headers are added in.
    ''' </summary>
    Friend WithEvents ColumnHeaderArtist As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderAlbum As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderGenre As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderYear As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderFileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LVImmediatePlaylist As System.Windows.Forms.ListView
    ''' <summary>
    ''' Artist, Album, Type, Path, Title and Duration are column headers. They are distinct from the
    ''' string fields sArtist, sAlbum, strAlbum and strType, which hold text values.
    ''' </summary>
    Friend WithEvents Artist As System.Windows.Forms.ColumnHeader
    Friend WithEvents Album As System.Windows.Forms.ColumnHeader
    Friend WithEvents Type As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Inside this class the name Path means this column header, not System.IO.Path, even though
    ''' System.IO is imported. File path helpers must be written as System.IO.Path.
    ''' </summary>
    Friend WithEvents Path As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents ColumnHeaderTitle As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' The letter buttons are individual WithEvents fields rather than an array, so one handler can
    ''' list all twenty-six of them in a single Handles clause. The L button's field is named bntL.
    ''' </summary>
    Friend WithEvents btnA As System.Windows.Forms.Button
    Friend WithEvents btnB As System.Windows.Forms.Button
    Friend WithEvents btnC As System.Windows.Forms.Button
    Friend WithEvents btnD As System.Windows.Forms.Button
    Friend WithEvents btnE As System.Windows.Forms.Button
    Friend WithEvents btnF As System.Windows.Forms.Button
    Friend WithEvents btnG As System.Windows.Forms.Button
    Friend WithEvents btnH As System.Windows.Forms.Button
    Friend WithEvents btnI As System.Windows.Forms.Button
    Friend WithEvents btnJ As System.Windows.Forms.Button
    Friend WithEvents btnK As System.Windows.Forms.Button
    Friend WithEvents bntL As System.Windows.Forms.Button
    Friend WithEvents btnM As System.Windows.Forms.Button
    Friend WithEvents btnN As System.Windows.Forms.Button
    Friend WithEvents btnO As System.Windows.Forms.Button
    Friend WithEvents btnP As System.Windows.Forms.Button
    Friend WithEvents btnQ As System.Windows.Forms.Button
    Friend WithEvents btnR As System.Windows.Forms.Button
    Friend WithEvents btnS As System.Windows.Forms.Button
    Friend WithEvents btnT As System.Windows.Forms.Button
    Friend WithEvents btnU As System.Windows.Forms.Button
    Friend WithEvents btnV As System.Windows.Forms.Button
    Friend WithEvents btnW As System.Windows.Forms.Button
    Friend WithEvents btnY As System.Windows.Forms.Button
    Friend WithEvents btnX As System.Windows.Forms.Button
    Friend WithEvents btnZ As System.Windows.Forms.Button
    Friend WithEvents Advertiser As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnAutoDJ As System.Windows.Forms.Button
    Friend WithEvents lblArtist As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ProductionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Title As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnBreak As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Duration As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' These numbered headers carry no column meaning in their names, so the list each one belongs
    ''' to can only be found where they are added.
    ''' </summary>
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvCustomPlaylist As System.Windows.Forms.ListView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnNewPlaylist As System.Windows.Forms.Button
    Friend WithEvents editPlaylistName As System.Windows.Forms.TextBox
    Friend WithEvents editDescription As System.Windows.Forms.TextBox
    Friend WithEvents lbPlaylists As System.Windows.Forms.ListBox
    ''' <summary>
    ''' DatePicker and TimePicker each hold a full DateTime value, so a date from one and a time of
    ''' day from the other must be combined explicitly to get a single moment.
    ''' </summary>
    Friend WithEvents DatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnFinished As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblTotalTime As System.Windows.Forms.Label
    Friend WithEvents lblTrackCount As System.Windows.Forms.Label
    Friend WithEvents lblPlaylistName As System.Windows.Forms.Label
    Friend WithEvents btnAllMusic As System.Windows.Forms.Button
    Friend WithEvents btnRemovePlaylist As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents chkShuffle As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkAutoPlay As System.Windows.Forms.CheckBox
    Friend WithEvents TimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnAddToPlaylist As System.Windows.Forms.Button
    Friend WithEvents btnRemoveFromPlaylist As System.Windows.Forms.Button
    Friend WithEvents lblAutoDJ As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents editPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblTracksSelected As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents PlaylistsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditPlaylistsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayPlaylistToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lvMainList As System.Windows.Forms.ListView
    ''' <summary>
    ''' This Windows Forms timer raises Tick on the UI thread through the message loop, so its
    ''' handler may read and write controls directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PlaylistScheduleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' MediaPlayer1 and AxWindowsMediaPlayer1 are two separate ActiveX player wrappers. As ActiveX
    ''' hosts, they must be created and used on the form's single-threaded apartment UI thread.
    ''' </summary>
    Friend WithEvents MediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents MusicLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommercialLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutRadioMachineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllMusicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomPlaylistToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The AutoDJ progress bar and countdown label are ordinary controls, so only the UI thread may
    ''' update them.
    ''' </summary>
    Friend WithEvents ProgressBarAutoDJ As System.Windows.Forms.ProgressBar
    Friend WithEvents lblCountdown As System.Windows.Forms.Label
    ''' <summary>
    ''' timerShowPanel and timerStartPlay are Windows Forms timers like Timer1. A Tick never
    ''' overlaps another handler on the UI thread, but a long handler delays every other message.
    ''' </summary>
    Friend WithEvents timerShowPanel As System.Windows.Forms.Timer
    Friend WithEvents timerStartPlay As System.Windows.Forms.Timer
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton


    Private TrackCount As Integer 'running count of records in database
    ''' <summary>
    ''' This is an Integer that starts at 0. It is separate from TrackCount, so the two counts can
    ''' differ unless code keeps them in step.
    ''' </summary>
    Private dbAddCounter As Integer
    ''' <summary>
    ''' Like the production arrays, this is Nothing until it is sized with ReDim.
    ''' </summary>
    Private arrayPaths() As String
    ''' <summary>
    ''' These strings are Nothing until assigned. VB's = operator treats Nothing and an empty string
    ''' as equal, but calling a String method such as Trim on Nothing throws.
    ''' </summary>
    Private sTitle As String
    Private sArtist As String
    Private sAlbum As String
    Private sGenre As String
    Private sYear As String
    ''' <summary>
    ''' Inside this class, the name Time means this Integer field and hides the Visual Basic
    ''' runtime's Time property. Code that needs the clock must use Now or DateTime.
    ''' </summary>
    Private Time As Integer
    ''' <summary>
    ''' These arrays are declared without a size, so they are Nothing until ReDim runs. Reading
    ''' Length or indexing them before then throws a NullReferenceException.
    ''' </summary>
    Private ProdFileName() As String
    ''' <summary>
    ''' Each production array is resized on its own. Nothing in these declarations makes the lengths
    ''' match, so code indexing them together must ReDim all four to the same size.
    ''' </summary>
    Private ProdType() As String
    Private ProdName() As String
    Private ProdAdvertiser() As String
    ''' <summary>
    ''' The default of 0 is a valid column index, so this field cannot on its own tell "sort by the
    ''' first column" apart from "never sorted".
    ''' </summary>
    Private SortColumn As Integer
    ''' <summary>
    ''' AutoMode and PlaylistDuration are the only Public fields here, so code outside this form may
    ''' change them at any time.
    ''' </summary>
    Public AutoMode As Boolean
    ''' <summary>
    ''' ShuffleMode starts False. Retries and SearchIndex start at 0, which for SearchIndex is the
    ''' first item position rather than a "none" marker.
    ''' </summary>
    Private ShuffleMode As Boolean
    Private Retries As Integer
    Private SearchIndex As Integer
    ''' <summary>
    ''' This string is Nothing until a drag begins and sets it.
    ''' </summary>
    Private DragSource As String
    Private strAlbum As String
    Private strType As String
    Private strAdvertiser As String
    ''' <summary>
    ''' This is Nothing until assigned.
    ''' </summary>
    Private AdminPW As String
    ''' <summary>
    ''' VB names are case-insensitive, so toolTip1 would collide with any other member spelled
    ''' ToolTip1. It is not a WithEvents control, so it is Nothing until code creates it.
    ''' </summary>
    Private toolTip1 As ToolTip
    ''' <summary>
    ''' MakePlaylistMode, AddingPlaylistRow and PlaylistChanged all start False when the form is
    ''' constructed.
    ''' </summary>
    Private MakePlaylistMode As Boolean
    Private AddingPlaylistRow As Boolean
    Private PlaylistChanged As Boolean
    ''' <summary>
    ''' This starts at 0, whereas a ListBox with no selection reports SelectedIndex -1. Before it is
    ''' first set, a comparison with a cleared selection gives -1 versus 0, which counts as a change
    ''' of index.
    ''' </summary>
    Private lbPlaylists_PreviousIndex As Integer
    ''' <summary>
    ''' Dim at class level declares Private fields. These Playlist references stay Nothing until
    ''' assigned, so members must not be read before then.
    ''' </summary>
    Dim NextPlaylist As Playlist
    Dim CurrentPlaylist As Playlist
    Dim DisplayPlaylist As Playlist
    ''' <summary>
    ''' Dim at class level makes this a Private field. It starts at 0 and is separate from
    ''' TrackCount and lblTrackCount.
    ''' </summary>
    Dim PlaylistTrackcount As Integer
    ''' <summary>
    ''' The options form reference stays Nothing until an instance is created. Using a member before
    ''' then throws.
    ''' </summary>
    Private frmOptions1 As frmOptions
    ''' <summary>
    ''' PlayAdBreak starts False until code sets it.
    ''' </summary>
    Private PlayAdBreak As Boolean
    Public PlaylistDuration As Integer
    ''' <summary>
    ''' This is the only field here with an initializer. VB runs it during construction, right after
    ''' the base constructor, so it is already True before any event handler can read it.
    ''' </summary>
    Private UpdateTrackbar As Boolean = True
    ''' <summary>
    ''' An unassigned DateTime holds DateTime.MinValue. A test such as Now &gt;= nextAdBreakTime is
    ''' therefore true until this field is first set.
    ''' </summary>
    Dim nextAdBreakTime As DateTime
    ''' <summary>
    ''' Like the other Boolean flags, PlaylistStarting starts False, and Dim at class level makes it
    ''' Private.
    ''' </summary>
    Dim PlaylistStarting As Boolean
End Class
