Option Strict Off
Option Explicit On

Partial Public Class radiomachineDataSet
    Inherits Global.System.Data.DataSet

    Partial Public Class union_tracks_QueryDataTable
        Inherits Global.System.Data.DataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
       Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As radiomachineDataSet = New radiomachineDataSet()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "union_tracks_QueryDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class optionsRow
        Inherits Global.System.Data.DataRow

        Private tableoptions As optionsDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableoptions = CType(Me.Table, optionsDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property _option() As String
            Get
                Try
                    Return CType(Me(Me.tableoptions.optionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'option' in table 'options' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableoptions.optionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property value() As String
            Get
                Try
                    Return CType(Me(Me.tableoptions.valueColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'value' in table 'options' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableoptions.valueColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property autonumber() As Integer
            Get
                Return CType(Me(Me.tableoptions.autonumberColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableoptions.autonumberColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Is_optionNull() As Boolean
            Return Me.IsNull(Me.tableoptions.optionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Set_optionNull()
            Me(Me.tableoptions.optionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsvalueNull() As Boolean
            Return Me.IsNull(Me.tableoptions.valueColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetvalueNull()
            Me(Me.tableoptions.valueColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class playlistsRow
        Inherits Global.System.Data.DataRow

        Private tableplaylists As playlistsDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableplaylists = CType(Me.Table, playlistsDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property playlist_number() As Integer
            Get
                Return CType(Me(Me.tableplaylists.playlist_numberColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableplaylists.playlist_numberColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property playlist_name() As String
            Get
                Try
                    Return CType(Me(Me.tableplaylists.playlist_nameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'playlist_name' in table 'playlists' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableplaylists.playlist_nameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property playlist_description() As String
            Get
                Try
                    Return CType(Me(Me.tableplaylists.playlist_descriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'playlist_description' in table 'playlists' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableplaylists.playlist_descriptionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property auto_play() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableplaylists.auto_playColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'auto_play' in table 'playlists' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableplaylists.auto_playColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property start_time() As Date
            Get
                Try
                    Return CType(Me(Me.tableplaylists.start_timeColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'start_time' in table 'playlists' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableplaylists.start_timeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property duration() As Integer
            Get
                Try
                    Return CType(Me(Me.tableplaylists.durationColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'duration' in table 'playlists' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableplaylists.durationColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property shuffle() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableplaylists.shuffleColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'shuffle' in table 'playlists' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableplaylists.shuffleColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property passwd() As String
            Get
                Try
                    Return CType(Me(Me.tableplaylists.passwdColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'passwd' in table 'playlists' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableplaylists.passwdColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isplaylist_nameNull() As Boolean
            Return Me.IsNull(Me.tableplaylists.playlist_nameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setplaylist_nameNull()
            Me(Me.tableplaylists.playlist_nameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isplaylist_descriptionNull() As Boolean
            Return Me.IsNull(Me.tableplaylists.playlist_descriptionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setplaylist_descriptionNull()
            Me(Me.tableplaylists.playlist_descriptionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isauto_playNull() As Boolean
            Return Me.IsNull(Me.tableplaylists.auto_playColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setauto_playNull()
            Me(Me.tableplaylists.auto_playColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isstart_timeNull() As Boolean
            Return Me.IsNull(Me.tableplaylists.start_timeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setstart_timeNull()
            Me(Me.tableplaylists.start_timeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdurationNull() As Boolean
            Return Me.IsNull(Me.tableplaylists.durationColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdurationNull()
            Me(Me.tableplaylists.durationColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsshuffleNull() As Boolean
            Return Me.IsNull(Me.tableplaylists.shuffleColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetshuffleNull()
            Me(Me.tableplaylists.shuffleColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IspasswdNull() As Boolean
            Return Me.IsNull(Me.tableplaylists.passwdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetpasswdNull()
            Me(Me.tableplaylists.passwdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Gettracks_playlistsRows() As tracks_playlistsRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("playliststracks_playlists")), tracks_playlistsRow())
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class ProductionsRow
        Inherits Global.System.Data.DataRow

        Private tableProductions As ProductionsDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProductions = CType(Me.Table, ProductionsDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Index() As Integer
            Get
                Return CType(Me(Me.tableProductions.IndexColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProductions.IndexColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Name() As String
            Get
                Try
                    Return CType(Me(Me.tableProductions.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'Productions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableProductions.NameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Type() As String
            Get
                Try
                    Return CType(Me(Me.tableProductions.TypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Type' in table 'Productions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableProductions.TypeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Advertiser() As String
            Get
                Try
                    Return CType(Me(Me.tableProductions.AdvertiserColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Advertiser' in table 'Productions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableProductions.AdvertiserColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FileName() As String
            Get
                Try
                    Return CType(Me(Me.tableProductions.FileNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FileName' in table 'Productions' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableProductions.FileNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableProductions.NameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNameNull()
            Me(Me.tableProductions.NameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTypeNull() As Boolean
            Return Me.IsNull(Me.tableProductions.TypeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTypeNull()
            Me(Me.tableProductions.TypeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAdvertiserNull() As Boolean
            Return Me.IsNull(Me.tableProductions.AdvertiserColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAdvertiserNull()
            Me(Me.tableProductions.AdvertiserColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFileNameNull() As Boolean
            Return Me.IsNull(Me.tableProductions.FileNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFileNameNull()
            Me(Me.tableProductions.FileNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class TracksRow
        Inherits Global.System.Data.DataRow

        Private tableTracks As TracksDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTracks = CType(Me.Table, TracksDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Index() As Integer
            Get
                Return CType(Me(Me.tableTracks.IndexColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTracks.IndexColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Name() As String
            Get
                Try
                    Return CType(Me(Me.tableTracks.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'Tracks' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTracks.NameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Artist() As String
            Get
                Try
                    Return CType(Me(Me.tableTracks.ArtistColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Artist' in table 'Tracks' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTracks.ArtistColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Album() As String
            Get
                Try
                    Return CType(Me(Me.tableTracks.AlbumColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Album' in table 'Tracks' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTracks.AlbumColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Genre() As String
            Get
                Try
                    Return CType(Me(Me.tableTracks.GenreColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Genre' in table 'Tracks' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTracks.GenreColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property RecordYear() As String
            Get
                Try
                    Return CType(Me(Me.tableTracks.RecordYearColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecordYear' in table 'Tracks' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTracks.RecordYearColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Time() As Integer
            Get
                Try
                    Return CType(Me(Me.tableTracks.TimeColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Time' in table 'Tracks' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableTracks.TimeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property FileName() As String
            Get
                Try
                    Return CType(Me(Me.tableTracks.FileNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FileName' in table 'Tracks' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableTracks.FileNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tableTracks.NameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNameNull()
            Me(Me.tableTracks.NameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsArtistNull() As Boolean
            Return Me.IsNull(Me.tableTracks.ArtistColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetArtistNull()
            Me(Me.tableTracks.ArtistColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAlbumNull() As Boolean
            Return Me.IsNull(Me.tableTracks.AlbumColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAlbumNull()
            Me(Me.tableTracks.AlbumColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsGenreNull() As Boolean
            Return Me.IsNull(Me.tableTracks.GenreColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetGenreNull()
            Me(Me.tableTracks.GenreColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsRecordYearNull() As Boolean
            Return Me.IsNull(Me.tableTracks.RecordYearColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetRecordYearNull()
            Me(Me.tableTracks.RecordYearColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTimeNull() As Boolean
            Return Me.IsNull(Me.tableTracks.TimeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTimeNull()
            Me(Me.tableTracks.TimeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFileNameNull() As Boolean
            Return Me.IsNull(Me.tableTracks.FileNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFileNameNull()
            Me(Me.tableTracks.FileNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class tracks_1Row
        Inherits Global.System.Data.DataRow

        Private tabletracks_1 As tracks_1DataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletracks_1 = CType(Me.Table, tracks_1DataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Index() As Integer
            Get
                Return CType(Me(Me.tabletracks_1.IndexColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletracks_1.IndexColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Name() As String
            Get
                Try
                    Return CType(Me(Me.tabletracks_1.NameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tracks_1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletracks_1.NameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Artist() As String
            Get
                Try
                    Return CType(Me(Me.tabletracks_1.ArtistColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Artist' in table 'tracks_1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletracks_1.ArtistColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Album() As String
            Get
                Try
                    Return CType(Me(Me.tabletracks_1.AlbumColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Album' in table 'tracks_1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletracks_1.AlbumColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Genre() As String
            Get
                Try
                    Return CType(Me(Me.tabletracks_1.GenreColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Genre' in table 'tracks_1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletracks_1.GenreColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property RecordYear() As String
            Get
                Try
                    Return CType(Me(Me.tabletracks_1.RecordYearColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RecordYear' in table 'tracks_1' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletracks_1.RecordYearColumn) = value
            End Set
        End Property

    End Class

End Class
