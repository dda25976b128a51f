' Typed row classes for the radiomachineDataSet expose each column of their tables as an Integer
' or String property, layered over the untyped DataRow indexer. Each row constructor receives a
' DataRowBuilder and caches its owning table cast to the typed table class, and every property
' reaches its column object through that cached table. Getters that allow DBNull catch the failed
' cast and rethrow it as a StrongTypingException naming the column and table, so callers test the
' matching IsXNull function before reading. SetXNull writes DBNull into a column.
' tracks_playlistsRow reaches its parent playlists row through the relation named
' playliststracks_playlists.
Option Strict Off
Option Explicit On


Partial Public Class radiomachineDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tracks_1Row
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Reads Time as an Integer from the column object held by the typed table. When the cell
        ''' holds DBNull, CType raises InvalidCastException, and the Catch rethrows it as a
        ''' StrongTypingException naming 'Time' and 'tracks_1'. For example, after SetTimeNull,
        ''' IsTimeNull returns True and this getter throws, so readers check IsTimeNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Time() As Integer
            Get
                ' Only InvalidCastException is caught. Other failures while reading the cell, such
                ' as reading a deleted row, propagate unchanged instead of becoming a
                ' StrongTypingException.
                Try 
                    Return CType(Me(Me.tabletracks_1.TimeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    ' The original InvalidCastException is passed as the inner exception, so the
                    ' conversion detail stays available to whoever catches the
                    ' StrongTypingException.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Time' in table 'tracks_1' is DBNull.", e)
                End Try
            End Get
            Set
                ' The write goes through the DataRow indexer, so the column's type and constraints
                ' are checked there. A row already in the table that was Unchanged becomes
                ' Modified, and an Added row stays Added.
                Me(Me.tabletracks_1.TimeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same guarded pattern for a String column. DBNull cannot be cast to String here, so a
        ''' missing file name surfaces as a StrongTypingException rather than as Nothing or an empty
        ''' string, and IsFileNameNull is the only way to tell the case apart without an exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FileName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletracks_1.FileNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FileName' in table 'tracks_1' is DBNull.", e)
                End Try
            End Get
            Set
                ' An empty string assigned here is a real value and not DBNull. After FileName =
                ' "", IsFileNameNull returns False; only SetFileNameNull makes the column test as
                ' null.
                Me(Me.tabletracks_1.FileNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer column with the same DBNull rule as Time. A row whose playlist cell is DBNull
        ''' must be recognized through IsplaylistNull, because reading this property throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property playlist() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletracks_1.playlistColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'playlist' in table 'tracks_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletracks_1.playlistColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNull inspects the stored value for DBNull without any cast, so unlike the typed
        ''' getters it does not raise a StrongTypingException on an empty cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletracks_1.NameColumn)
        End Function
        
        ''' <summary>
        ''' Convert.DBNull is the same object as DBNull.Value. Storing it empties the column, so
        ''' IsNameNull returns True afterward. If the column does not allow DBNull, the indexer
        ''' rejects the write with an exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tabletracks_1.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Each IsXNull test looks at one column only. A row can have Artist empty while Name and
        ''' Album hold values, so each field needs its own check.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtistNull() As Boolean
            Return Me.IsNull(Me.tabletracks_1.ArtistColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtistNull()
            Me(Me.tabletracks_1.ArtistColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for reading Album. True here means a typed Album read on this row would throw
        ''' instead of returning a value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAlbumNull() As Boolean
            Return Me.IsNull(Me.tabletracks_1.AlbumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAlbumNull()
            Me(Me.tabletracks_1.AlbumColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Genre is tested the same way. A False result means the cell holds a value, which may
        ''' still be an empty string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGenreNull() As Boolean
            Return Me.IsNull(Me.tabletracks_1.GenreColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGenreNull()
            Me(Me.tabletracks_1.GenreColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Checks RecordYear for DBNull in tracks_1. The test has no bearing on whether the stored
        ''' text is a usable year.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecordYearNull() As Boolean
            Return Me.IsNull(Me.tabletracks_1.RecordYearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecordYearNull()
            Me(Me.tabletracks_1.RecordYearColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the Time getter above: when this returns True, reading Time throws
        ''' StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTimeNull() As Boolean
            Return Me.IsNull(Me.tabletracks_1.TimeColumn)
        End Function
        
        ''' <summary>
        ''' After this call the Time getter throws until a new Integer is assigned through the Time
        ''' setter. That assignment makes IsTimeNull return False again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTimeNull()
            Me(Me.tabletracks_1.TimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Pairs with the FileName getter. Test it before reading FileName on rows whose file name
        ''' may never have been set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFileNameNull() As Boolean
            Return Me.IsNull(Me.tabletracks_1.FileNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFileNameNull()
            Me(Me.tabletracks_1.FileNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the playlist getter. A row with DBNull here cannot report an Integer playlist
        ''' value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsplaylistNull() As Boolean
            Return Me.IsNull(Me.tabletracks_1.playlistColumn)
        End Function
        
        ''' <summary>
        ''' Clears the playlist value to DBNull. Afterward IsplaylistNull returns True and the
        ''' playlist getter throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetplaylistNull()
            Me(Me.tabletracks_1.playlistColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tracks_playlistsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the owning tracks_playlists table, set once in the constructor. Every
        ''' property gets its column object from it instead of looking the column up by name on each
        ''' access.
        ''' </summary>
        Private tabletracks_playlists As tracks_playlistsDataTable
        
        ''' <summary>
        ''' Friend, so rows are created only through a DataRowBuilder supplied by the table's own
        ''' row-creation path. The attribute makes the debugger step over this code by default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' Runs after MyBase.New because Me.Table is only available once the base constructor
            ' has attached the builder's table. The cast fails with InvalidCastException if that
            ' table is not a tracks_playlistsDataTable.
            Me.tabletracks_playlists = CType(Me.Table,tracks_playlistsDataTable)
        End Sub
        
        ''' <summary>
        ''' Tracks has neither a Try nor an IsTracksNull pair, so its getter has no null guard. A
        ''' DBNull cell would surface as a bare InvalidCastException from CType rather than as a
        ''' StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tracks() As String
            Get
                Return CType(Me(Me.tabletracks_playlists.TracksColumn),String)
            End Get
            Set
                Me(Me.tabletracks_playlists.TracksColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer counterpart of Tracks with the same unguarded cast and no IsNull pair. Reading
        ''' it on a DBNull cell raises InvalidCastException directly.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Playlists() As Integer
            Get
                Return CType(Me(Me.tabletracks_playlists.PlaylistsColumn),Integer)
            End Get
            Set
                Me(Me.tabletracks_playlists.PlaylistsColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike Tracks and Playlists, index keeps the guarded cast and has IsindexNull and
        ''' SetindexNull, so a DBNull index is a supported state of this row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property index() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletracks_playlists.indexColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'index' in table 'tracks_playlists' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletracks_playlists.indexColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Looks up the relation by name on every access and asks the row for its parent through
        ''' it. GetParentRow returns Nothing when no playlists row matches this row's key values,
        ''' and CType passes that Nothing through, so callers check the result before using it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property playlistsRow() As playlistsRow
            Get
                ' The relation name must match a parent relation registered on this table. If no
                ' relation carries that name, the lookup yields nothing and the GetParentRow call
                ' fails.
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("playliststracks_playlists")),playlistsRow)
            End Get
            Set
                ' Assigning a playlists row copies its key values into this row's foreign key
                ' columns, and the parent must belong to the same data set or SetParentRow throws.
                ' Assigning Nothing would set those columns to DBNull, which Playlists does not allow,
                ' so it throws.
                Me.SetParentRow(value, Me.Table.ParentRelations("playliststracks_playlists"))
            End Set
        End Property
        
        ''' <summary>
        ''' Guard for the index getter. True means index holds DBNull and reading it would throw
        ''' StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsindexNull() As Boolean
            Return Me.IsNull(Me.tabletracks_playlists.indexColumn)
        End Function
        
        ''' <summary>
        ''' Empties index to DBNull without touching Tracks or Playlists or the link to the parent
        ''' playlists row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetindexNull()
            Me(Me.tabletracks_playlists.indexColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Find_duplicates_for_tracks_1Row
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the owning duplicate-search table, cached once so the properties
        ''' below reach column objects directly.
        ''' </summary>
        Private tableFind_duplicates_for_tracks_1 As Find_duplicates_for_tracks_1DataTable
        
        ''' <summary>
        ''' Same construction order as the other typed rows: the base constructor attaches the
        ''' table, and only then can Me.Table be cast to Find_duplicates_for_tracks_1DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFind_duplicates_for_tracks_1 = CType(Me.Table,Find_duplicates_for_tracks_1DataTable)
        End Sub
        
        ''' <summary>
        ''' The exception message is built from two literals joined with &amp;, and the pieces read
        ''' as one sentence. The spaces in 'Find duplicates for tracks_1' come from the table's own
        ''' name, which differs from the class name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FileName() As String
            Get
                Try 
                    Return CType(Me(Me.tableFind_duplicates_for_tracks_1.FileNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FileName' in table 'Find duplicates for tracks_1' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableFind_duplicates_for_tracks_1.FileNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Index is the only unguarded column in this row and has no IsIndexNull pair. A DBNull
        ''' Index raises InvalidCastException directly rather than StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Index() As Integer
            Get
                Return CType(Me(Me.tableFind_duplicates_for_tracks_1.IndexColumn),Integer)
            End Get
            Set
                Me(Me.tableFind_duplicates_for_tracks_1.IndexColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guarded String read of Name. A DBNull Name throws StrongTypingException, so test
        ''' IsNameNull before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableFind_duplicates_for_tracks_1.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'Find duplicates for tracks_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFind_duplicates_for_tracks_1.NameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same guarded read for Artist. Every column here except Index follows this pattern.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Artist() As String
            Get
                Try 
                    Return CType(Me(Me.tableFind_duplicates_for_tracks_1.ArtistColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Artist' in table 'Find duplicates for tracks_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFind_duplicates_for_tracks_1.ArtistColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Album may be DBNull. A read on an empty cell becomes a StrongTypingException naming
        ''' 'Album'.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Album() As String
            Get
                Try 
                    Return CType(Me(Me.tableFind_duplicates_for_tracks_1.AlbumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Album' in table 'Find duplicates for tracks_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFind_duplicates_for_tracks_1.AlbumColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Genre follows the same rule. Check IsGenreNull first when rows may lack a genre.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Genre() As String
            Get
                Try 
                    Return CType(Me(Me.tableFind_duplicates_for_tracks_1.GenreColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Genre' in table 'Find duplicates for tracks_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFind_duplicates_for_tracks_1.GenreColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' RecordYear is typed String while Time is Integer, so a comparison of two years is a text
        ''' comparison. For example, ordinally "999" sorts after "2001" because '9' is greater than
        ''' '2', although 999 is the smaller number.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecordYear() As String
            Get
                Try 
                    Return CType(Me(Me.tableFind_duplicates_for_tracks_1.RecordYearColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecordYear' in table 'Find duplicates for tracks_1' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFind_duplicates_for_tracks_1.RecordYearColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer Time for a duplicate-search row, guarded like the tracks_1 version. A DBNull
        ''' Time throws StrongTypingException naming this table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Time() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFind_duplicates_for_tracks_1.TimeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Time' in table 'Find duplicates for tracks_1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFind_duplicates_for_tracks_1.TimeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guarded Integer playlist value. As in tracks_1Row, IsplaylistNull distinguishes an empty
        ''' cell from a stored number.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property playlist() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFind_duplicates_for_tracks_1.playlistColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'playlist' in table 'Find duplicates for tracks_1' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableFind_duplicates_for_tracks_1.playlistColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' FileName may be DBNull in this table, so this check comes before any read of FileName.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFileNameNull() As Boolean
            Return Me.IsNull(Me.tableFind_duplicates_for_tracks_1.FileNameColumn)
        End Function
        
        ''' <summary>
        ''' Sets FileName to DBNull. Afterward the FileName getter throws until a string is assigned
        ''' again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFileNameNull()
            Me(Me.tableFind_duplicates_for_tracks_1.FileNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Name check for the duplicate-search row. True means the Name getter would throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableFind_duplicates_for_tracks_1.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tableFind_duplicates_for_tracks_1.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Artist is tested on its own. An empty Artist says nothing about the other text columns
        ''' of the same row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtistNull() As Boolean
            Return Me.IsNull(Me.tableFind_duplicates_for_tracks_1.ArtistColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtistNull()
            Me(Me.tableFind_duplicates_for_tracks_1.ArtistColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAlbumNull() As Boolean
            Return Me.IsNull(Me.tableFind_duplicates_for_tracks_1.AlbumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAlbumNull()
            Me(Me.tableFind_duplicates_for_tracks_1.AlbumColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Genre check. A False result still allows an empty string in the cell.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGenreNull() As Boolean
            Return Me.IsNull(Me.tableFind_duplicates_for_tracks_1.GenreColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGenreNull()
            Me(Me.tableFind_duplicates_for_tracks_1.GenreColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests whether the RecordYear text is DBNull. The String getter returns any non-null text
        ''' unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecordYearNull() As Boolean
            Return Me.IsNull(Me.tableFind_duplicates_for_tracks_1.RecordYearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecordYearNull()
            Me(Me.tableFind_duplicates_for_tracks_1.RecordYearColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the Time getter in this row type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTimeNull() As Boolean
            Return Me.IsNull(Me.tableFind_duplicates_for_tracks_1.TimeColumn)
        End Function
        
        ''' <summary>
        ''' Empties Time to DBNull. IsTimeNull then returns True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTimeNull()
            Me(Me.tableFind_duplicates_for_tracks_1.TimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the playlist getter. Use it before reading playlist on rows that may lack a
        ''' value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsplaylistNull() As Boolean
            Return Me.IsNull(Me.tableFind_duplicates_for_tracks_1.playlistColumn)
        End Function
        
        ''' <summary>
        ''' Clears playlist to DBNull so that IsplaylistNull reports True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetplaylistNull()
            Me(Me.tableFind_duplicates_for_tracks_1.playlistColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Playlist_QuerryRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the Playlist_Querry table. The table name in the exception messages
        ''' is 'Playlist Querry', with a space where the class name has an underscore.
        ''' </summary>
        Private tablePlaylist_Querry As Playlist_QuerryDataTable
        
        ''' <summary>
        ''' Caches Me.Table as Playlist_QuerryDataTable once MyBase.New has attached the builder's
        ''' table. A table of another type makes the cast fail.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePlaylist_Querry = CType(Me.Table,Playlist_QuerryDataTable)
        End Sub
        
        ''' <summary>
        ''' Guarded String read of Name. Every column in this row type allows DBNull and has an
        ''' IsXNull and SetXNull pair.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablePlaylist_Querry.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'Playlist Querry' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlaylist_Querry.NameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Artist follows the same guarded pattern. A DBNull cell throws StrongTypingException
        ''' naming 'Playlist Querry'.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Artist() As String
            Get
                Try 
                    Return CType(Me(Me.tablePlaylist_Querry.ArtistColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Artist' in table 'Playlist Querry' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlaylist_Querry.ArtistColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Album is guarded the same way as Artist.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Album() As String
            Get
                Try 
                    Return CType(Me(Me.tablePlaylist_Querry.AlbumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Album' in table 'Playlist Querry' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlaylist_Querry.AlbumColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Genre is guarded the same way. Read it only after IsGenreNull returns False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Genre() As String
            Get
                Try 
                    Return CType(Me(Me.tablePlaylist_Querry.GenreColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Genre' in table 'Playlist Querry' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlaylist_Querry.GenreColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Here index and Playlists are both guarded Integers. In tracks_playlistsRow, by contrast,
        ''' Playlists has no null guard, so the same-named field behaves differently between the two
        ''' row types.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property index() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlaylist_Querry.indexColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'index' in table 'Playlist Querry' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlaylist_Querry.indexColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guarded Integer Playlists. A DBNull cell throws StrongTypingException instead of
        ''' returning 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Playlists() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePlaylist_Querry.PlaylistsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Playlists' in table 'Playlist Querry' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlaylist_Querry.PlaylistsColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Null check for Name in the query row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tablePlaylist_Querry.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tablePlaylist_Querry.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Artist check. It does not cast the stored value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsArtistNull() As Boolean
            Return Me.IsNull(Me.tablePlaylist_Querry.ArtistColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetArtistNull()
            Me(Me.tablePlaylist_Querry.ArtistColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Album check before reading Album.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAlbumNull() As Boolean
            Return Me.IsNull(Me.tablePlaylist_Querry.AlbumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAlbumNull()
            Me(Me.tablePlaylist_Querry.AlbumColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Genre check before reading Genre.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGenreNull() As Boolean
            Return Me.IsNull(Me.tablePlaylist_Querry.GenreColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGenreNull()
            Me(Me.tablePlaylist_Querry.GenreColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the index getter. True means reading index would throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsindexNull() As Boolean
            Return Me.IsNull(Me.tablePlaylist_Querry.indexColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetindexNull()
            Me(Me.tablePlaylist_Querry.indexColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Guard for the Playlists getter, which in this row type can legitimately be DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPlaylistsNull() As Boolean
            Return Me.IsNull(Me.tablePlaylist_Querry.PlaylistsColumn)
        End Function
        
        ''' <summary>
        ''' Sets Playlists to DBNull. The Playlists getter then throws until an Integer is stored.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPlaylistsNull()
            Me(Me.tablePlaylist_Querry.PlaylistsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class playlists_QueryRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Typed reference to the one-column playlists_Query table, cached at construction.
        ''' </summary>
        Private tableplaylists_Query As playlists_QueryDataTable
        
        ''' <summary>
        ''' Casts Me.Table after the base constructor attaches it. The cast fails unless the table
        ''' is a playlists_QueryDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableplaylists_Query = CType(Me.Table,playlists_QueryDataTable)
        End Sub
        
        ''' <summary>
        ''' Single aggregate column read as an Integer. When the cell is DBNull the getter throws,
        ''' so test IsMaxOfplaylist_numberNull first. If it returns True, the caller must pick its
        ''' own fallback, because no number is available to read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaxOfplaylist_number() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableplaylists_Query.MaxOfplaylist_numberColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    ' The message literal is split across two strings joined with &. The table
                    ' name 'playlists Query' contains a space that the class name replaces with an
                    ' underscore.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MaxOfplaylist_number' in table 'playlists Query' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableplaylists_Query.MaxOfplaylist_numberColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns True when the aggregate cell is DBNull. Reading MaxOfplaylist_number in that
        ''' case would throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaxOfplaylist_numberNull() As Boolean
            Return Me.IsNull(Me.tableplaylists_Query.MaxOfplaylist_numberColumn)
        End Function
        
        ''' <summary>
        ''' Clears the aggregate value to DBNull. The getter then throws until a new Integer is
        ''' assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaxOfplaylist_numberNull()
            Me(Me.tableplaylists_Query.MaxOfplaylist_numberColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Playlists1Row
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Caches the owning table cast to Playlists1DataTable. Every property below reads its
        ''' column object through that reference, so rows built for another table type fail here
        ''' with InvalidCastException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePlaylists1 = CType(Me.Table,Playlists1DataTable)
        End Sub
        
        ''' <summary>
        ''' Guarded String read of Name. A DBNull cell becomes a StrongTypingException naming
        ''' 'Playlists1'.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tablePlaylists1.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'Playlists1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlaylists1.NameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Artist follows the same guarded pattern.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Artist() As String
            Get
                Try 
                    Return CType(Me(Me.tablePlaylists1.ArtistColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Artist' in table 'Playlists1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlaylists1.ArtistColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Album is read the same way. An empty cell throws instead of returning Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Album() As String
            Get
                Try 
                    Return CType(Me(Me.tablePlaylists1.AlbumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Album' in table 'Playlists1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlaylists1.AlbumColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Genre is read the same way, with the table named 'Playlists1' in the message.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Genre() As String
            Get
                Try 
                    Return CType(Me(Me.tablePlaylists1.GenreColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Genre' in table 'Playlists1' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePlaylists1.GenreColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guarded read of RecordYear. It returns the stored text as is and performs no check on
        ''' its content.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RecordYear() As String
            Get
                Try 
                    ' RecordYear is a String column in this table too, so any numeric use of it
                    ' converts the text. That conversion fails on text that is not a number.
                    Return CType(Me(Me.tablePlaylists1.RecordYearColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The rethrown exception keeps the original InvalidCastException as its inner
                    ' exception, as the other guarded getters do.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecordYear' in table 'Playlists1' is DBNull.", e)
                End Try
            End Get
            Set
                ' Stores the assigned String through the indexer. The column's type and
                ' constraints apply, and the row state changes as for the other setters.
                Me(Me.tablePlaylists1.RecordYearColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
