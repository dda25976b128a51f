Option Strict Off
Option Explicit On

Partial Public Class radiomachineDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tracks_1DataTable
        Inherits Global.System.Data.DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tracks_1RowDeletingEvent) Is Nothing) Then
                RaiseEvent tracks_1RowDeleting(Me, New tracks_1RowChangeEvent(CType(e.Row,tracks_1Row), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removetracks_1Row(ByVal row As tracks_1Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
            attribute2.FixedValue = "tracks_1DataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable,  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class tracks_playlistsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnTracks As Global.System.Data.DataColumn
        
        Private columnPlaylists As Global.System.Data.DataColumn
        
        Private columnindex As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New()
            Me.TableName = "tracks_playlists"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TracksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTracks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PlaylistsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPlaylists
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property indexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnindex
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tracks_playlistsRow
            Get
                Return CType(Me.Rows(index),tracks_playlistsRow)
            End Get
        End Property
        
        Public Event tracks_playlistsRowChanging As tracks_playlistsRowChangeEventHandler
        
        Public Event tracks_playlistsRowChanged As tracks_playlistsRowChangeEventHandler
        
        Public Event tracks_playlistsRowDeleting As tracks_playlistsRowChangeEventHandler
        
        Public Event tracks_playlistsRowDeleted As tracks_playlistsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addtracks_playlistsRow(ByVal row As tracks_playlistsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addtracks_playlistsRow(ByVal Tracks As String, ByVal parentplaylistsRowByplayliststracks_playlists As playlistsRow) As tracks_playlistsRow
            Dim rowtracks_playlistsRow As tracks_playlistsRow = CType(Me.NewRow,tracks_playlistsRow)
            Dim columnValuesArray() As Object = New Object() {Tracks, parentplaylistsRowByplayliststracks_playlists(0), Nothing}
            rowtracks_playlistsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtracks_playlistsRow)
            Return rowtracks_playlistsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByTracksPlaylists(ByVal Tracks As String, ByVal Playlists As Integer) As tracks_playlistsRow
            Return CType(Me.Rows.Find(New Object() {Tracks, Playlists}),tracks_playlistsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tracks_playlistsDataTable = CType(MyBase.Clone,tracks_playlistsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tracks_playlistsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTracks = MyBase.Columns("Tracks")
            Me.columnPlaylists = MyBase.Columns("Playlists")
            Me.columnindex = MyBase.Columns("index")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTracks = New Global.System.Data.DataColumn("Tracks", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTracks)
            Me.columnPlaylists = New Global.System.Data.DataColumn("Playlists", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPlaylists)
            Me.columnindex = New Global.System.Data.DataColumn("index", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnindex)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnTracks, Me.columnPlaylists}, true))
            Me.columnTracks.AllowDBNull = false
            Me.columnTracks.MaxLength = 200
            Me.columnPlaylists.AllowDBNull = false
            Me.columnindex.AutoIncrement = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newtracks_playlistsRow() As tracks_playlistsRow
            Return CType(Me.NewRow,tracks_playlistsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tracks_playlistsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tracks_playlistsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tracks_playlistsRowChangedEvent) Is Nothing) Then
                RaiseEvent tracks_playlistsRowChanged(Me, New tracks_playlistsRowChangeEvent(CType(e.Row,tracks_playlistsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tracks_playlistsRowChangingEvent) Is Nothing) Then
                RaiseEvent tracks_playlistsRowChanging(Me, New tracks_playlistsRowChangeEvent(CType(e.Row,tracks_playlistsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tracks_playlistsRowDeletedEvent) Is Nothing) Then
                RaiseEvent tracks_playlistsRowDeleted(Me, New tracks_playlistsRowChangeEvent(CType(e.Row,tracks_playlistsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tracks_playlistsRowDeletingEvent) Is Nothing) Then
                RaiseEvent tracks_playlistsRowDeleting(Me, New tracks_playlistsRowChangeEvent(CType(e.Row,tracks_playlistsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removetracks_playlistsRow(ByVal row As tracks_playlistsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
            attribute2.FixedValue = "tracks_playlistsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable,  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Find_duplicates_for_tracks_1DataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnFileName As Global.System.Data.DataColumn
        
        Private columnIndex As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnArtist As Global.System.Data.DataColumn
        
        Private columnAlbum As Global.System.Data.DataColumn
        
        Private columnGenre As Global.System.Data.DataColumn
        
        Private columnRecordYear As Global.System.Data.DataColumn
        
        Private columnTime As Global.System.Data.DataColumn
        
        Private columnplaylist As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New()
            Me.TableName = "Find duplicates for tracks_1"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FileNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFileName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IndexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIndex
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ArtistColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnArtist
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AlbumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAlbum
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GenreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGenre
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RecordYearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecordYear
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property playlistColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnplaylist
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Find_duplicates_for_tracks_1Row
            Get
                Return CType(Me.Rows(index),Find_duplicates_for_tracks_1Row)
            End Get
        End Property
        
        Public Event Find_duplicates_for_tracks_1RowChanging As Find_duplicates_for_tracks_1RowChangeEventHandler
        
        Public Event Find_duplicates_for_tracks_1RowChanged As Find_duplicates_for_tracks_1RowChangeEventHandler
        
        Public Event Find_duplicates_for_tracks_1RowDeleting As Find_duplicates_for_tracks_1RowChangeEventHandler
        
        Public Event Find_duplicates_for_tracks_1RowDeleted As Find_duplicates_for_tracks_1RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddFind_duplicates_for_tracks_1Row(ByVal row As Find_duplicates_for_tracks_1Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddFind_duplicates_for_tracks_1Row(ByVal FileName As String, ByVal Name As String, ByVal Artist As String, ByVal Album As String, ByVal Genre As String, ByVal RecordYear As String, ByVal Time As Integer, ByVal playlist As Integer) As Find_duplicates_for_tracks_1Row
            Dim rowFind_duplicates_for_tracks_1Row As Find_duplicates_for_tracks_1Row = CType(Me.NewRow,Find_duplicates_for_tracks_1Row)
            Dim columnValuesArray() As Object = New Object() {FileName, Nothing, Name, Artist, Album, Genre, RecordYear, Time, playlist}
            rowFind_duplicates_for_tracks_1Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowFind_duplicates_for_tracks_1Row)
            Return rowFind_duplicates_for_tracks_1Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByIndex(ByVal Index As Integer) As Find_duplicates_for_tracks_1Row
            Return CType(Me.Rows.Find(New Object() {Index}),Find_duplicates_for_tracks_1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Find_duplicates_for_tracks_1DataTable = CType(MyBase.Clone,Find_duplicates_for_tracks_1DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Find_duplicates_for_tracks_1DataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnFileName = MyBase.Columns("FileName")
            Me.columnIndex = MyBase.Columns("Index")
            Me.columnName = MyBase.Columns("Name")
            Me.columnArtist = MyBase.Columns("Artist")
            Me.columnAlbum = MyBase.Columns("Album")
            Me.columnGenre = MyBase.Columns("Genre")
            Me.columnRecordYear = MyBase.Columns("RecordYear")
            Me.columnTime = MyBase.Columns("Time")
            Me.columnplaylist = MyBase.Columns("playlist")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnFileName = New Global.System.Data.DataColumn("FileName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFileName)
            Me.columnIndex = New Global.System.Data.DataColumn("Index", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIndex)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnArtist = New Global.System.Data.DataColumn("Artist", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnArtist)
            Me.columnAlbum = New Global.System.Data.DataColumn("Album", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlbum)
            Me.columnGenre = New Global.System.Data.DataColumn("Genre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGenre)
            Me.columnRecordYear = New Global.System.Data.DataColumn("RecordYear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecordYear)
            Me.columnTime = New Global.System.Data.DataColumn("Time", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTime)
            Me.columnplaylist = New Global.System.Data.DataColumn("playlist", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnplaylist)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnIndex}, true))
            Me.columnFileName.MaxLength = 200
            Me.columnIndex.AutoIncrement = true
            Me.columnIndex.AllowDBNull = false
            Me.columnIndex.Unique = true
            Me.columnName.MaxLength = 150
            Me.columnArtist.MaxLength = 80
            Me.columnAlbum.MaxLength = 80
            Me.columnGenre.MaxLength = 50
            Me.columnRecordYear.MaxLength = 10
            Me.ExtendedProperties.Add("Generator_RowClassName", "Find_duplicates_for_tracks_1Row")
            Me.ExtendedProperties.Add("Generator_RowEvArgName", "Find_duplicates_for_tracks_1RowChangeEvent")
            Me.ExtendedProperties.Add("Generator_RowEvHandlerName", "Find_duplicates_for_tracks_1RowChangeEventHandler")
            Me.ExtendedProperties.Add("Generator_TableClassName", "Find_duplicates_for_tracks_1DataTable")
            Me.ExtendedProperties.Add("Generator_TablePropName", "Find_duplicates_for_tracks_1")
            Me.ExtendedProperties.Add("Generator_TableVarName", "tableFind_duplicates_for_tracks_1")
            Me.ExtendedProperties.Add("Generator_UserTableName", "Find duplicates for tracks_1")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFind_duplicates_for_tracks_1Row() As Find_duplicates_for_tracks_1Row
            Return CType(Me.NewRow,Find_duplicates_for_tracks_1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Find_duplicates_for_tracks_1Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Find_duplicates_for_tracks_1Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Find_duplicates_for_tracks_1RowChangedEvent) Is Nothing) Then
                RaiseEvent Find_duplicates_for_tracks_1RowChanged(Me, New Find_duplicates_for_tracks_1RowChangeEvent(CType(e.Row,Find_duplicates_for_tracks_1Row), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
