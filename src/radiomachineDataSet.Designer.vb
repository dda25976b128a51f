Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("radiomachineDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class radiomachineDataSet
    Inherits Global.System.Data.DataSet

    Private tableoptions As optionsDataTable

    Private tableplaylists As playlistsDataTable

    Private tableProductions As ProductionsDataTable

    Private tableTracks As TracksDataTable

    Private tabletracks_1 As tracks_1DataTable

    Private tabletracks_playlists As tracks_playlistsDataTable

    Private tableFind_duplicates_for_tracks_1 As Find_duplicates_for_tracks_1DataTable

    Private tablePlaylist_Querry As Playlist_QuerryDataTable

    Private tableplaylists_Query As playlists_QueryDataTable

    Private tablePlaylists1 As Playlists1DataTable

    Private tableunion_tracks_Query As union_tracks_QueryDataTable

    Private relationplayliststracks_playlists As Global.System.Data.DataRelation

    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("options")) Is Nothing) Then
                MyBase.Tables.Add(New optionsDataTable(ds.Tables("options")))
            End If
            If (Not (ds.Tables("playlists")) Is Nothing) Then
                MyBase.Tables.Add(New playlistsDataTable(ds.Tables("playlists")))
            End If
            If (Not (ds.Tables("Productions")) Is Nothing) Then
                MyBase.Tables.Add(New ProductionsDataTable(ds.Tables("Productions")))
            End If
            If (Not (ds.Tables("Tracks")) Is Nothing) Then
                MyBase.Tables.Add(New TracksDataTable(ds.Tables("Tracks")))
            End If
            If (Not (ds.Tables("tracks_1")) Is Nothing) Then
                MyBase.Tables.Add(New tracks_1DataTable(ds.Tables("tracks_1")))
            End If
            If (Not (ds.Tables("tracks_playlists")) Is Nothing) Then
                MyBase.Tables.Add(New tracks_playlistsDataTable(ds.Tables("tracks_playlists")))
            End If
            If (Not (ds.Tables("Find duplicates for tracks_1")) Is Nothing) Then
                MyBase.Tables.Add(New Find_duplicates_for_tracks_1DataTable(ds.Tables("Find duplicates for tracks_1")))
            End If
            If (Not (ds.Tables("Playlist Querry")) Is Nothing) Then
                MyBase.Tables.Add(New Playlist_QuerryDataTable(ds.Tables("Playlist Querry")))
            End If
            If (Not (ds.Tables("playlists Query")) Is Nothing) Then
                MyBase.Tables.Add(New playlists_QueryDataTable(ds.Tables("playlists Query")))
            End If
            If (Not (ds.Tables("Playlists1")) Is Nothing) Then
                MyBase.Tables.Add(New Playlists1DataTable(ds.Tables("Playlists1")))
            End If
            If (Not (ds.Tables("union_tracks Query")) Is Nothing) Then
                MyBase.Tables.Add(New union_tracks_QueryDataTable(ds.Tables("union_tracks Query")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property options() As optionsDataTable
        Get
            Return Me.tableoptions
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property playlists() As playlistsDataTable
        Get
            Return Me.tableplaylists
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Productions() As ProductionsDataTable
        Get
            Return Me.tableProductions
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Tracks() As TracksDataTable
        Get
            Return Me.tableTracks
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tracks_1() As tracks_1DataTable
        Get
            Return Me.tabletracks_1
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tracks_playlists() As tracks_playlistsDataTable
        Get
            Return Me.tabletracks_playlists
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Find_duplicates_for_tracks_1() As Find_duplicates_for_tracks_1DataTable
        Get
            Return Me.tableFind_duplicates_for_tracks_1
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Playlist_Querry() As Playlist_QuerryDataTable
        Get
            Return Me.tablePlaylist_Querry
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property playlists_Query() As playlists_QueryDataTable
        Get
            Return Me.tableplaylists_Query
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Playlists1() As Playlists1DataTable
        Get
            Return Me.tablePlaylists1
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property union_tracks_Query() As union_tracks_QueryDataTable
        Get
            Return Me.tableunion_tracks_Query
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As radiomachineDataSet = CType(MyBase.Clone,radiomachineDataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("options")) Is Nothing) Then
                MyBase.Tables.Add(New optionsDataTable(ds.Tables("options")))
            End If
            If (Not (ds.Tables("playlists")) Is Nothing) Then
                MyBase.Tables.Add(New playlistsDataTable(ds.Tables("playlists")))
            End If
            If (Not (ds.Tables("Productions")) Is Nothing) Then
                MyBase.Tables.Add(New ProductionsDataTable(ds.Tables("Productions")))
            End If
            If (Not (ds.Tables("Tracks")) Is Nothing) Then
                MyBase.Tables.Add(New TracksDataTable(ds.Tables("Tracks")))
            End If
            If (Not (ds.Tables("tracks_1")) Is Nothing) Then
                MyBase.Tables.Add(New tracks_1DataTable(ds.Tables("tracks_1")))
            End If
            If (Not (ds.Tables("tracks_playlists")) Is Nothing) Then
                MyBase.Tables.Add(New tracks_playlistsDataTable(ds.Tables("tracks_playlists")))
            End If
            If (Not (ds.Tables("Find duplicates for tracks_1")) Is Nothing) Then
                MyBase.Tables.Add(New Find_duplicates_for_tracks_1DataTable(ds.Tables("Find duplicates for tracks_1")))
            End If
            If (Not (ds.Tables("Playlist Querry")) Is Nothing) Then
                MyBase.Tables.Add(New Playlist_QuerryDataTable(ds.Tables("Playlist Querry")))
            End If
            If (Not (ds.Tables("playlists Query")) Is Nothing) Then
                MyBase.Tables.Add(New playlists_QueryDataTable(ds.Tables("playlists Query")))
            End If
            If (Not (ds.Tables("Playlists1")) Is Nothing) Then
                MyBase.Tables.Add(New Playlists1DataTable(ds.Tables("Playlists1")))
            End If
            If (Not (ds.Tables("union_tracks Query")) Is Nothing) Then
                MyBase.Tables.Add(New union_tracks_QueryDataTable(ds.Tables("union_tracks Query")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableoptions = CType(MyBase.Tables("options"),optionsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableoptions) Is Nothing) Then
                Me.tableoptions.InitVars
            End If
        End If
        Me.tableplaylists = CType(MyBase.Tables("playlists"),playlistsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableplaylists) Is Nothing) Then
                Me.tableplaylists.InitVars
            End If
        End If
        Me.tableProductions = CType(MyBase.Tables("Productions"),ProductionsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProductions) Is Nothing) Then
                Me.tableProductions.InitVars
            End If
        End If
        Me.tableTracks = CType(MyBase.Tables("Tracks"),TracksDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTracks) Is Nothing) Then
                Me.tableTracks.InitVars
            End If
        End If
        Me.tabletracks_1 = CType(MyBase.Tables("tracks_1"),tracks_1DataTable)
        If (initTable = true) Then
            If (Not (Me.tabletracks_1) Is Nothing) Then
                Me.tabletracks_1.InitVars
            End If
        End If
        Me.tabletracks_playlists = CType(MyBase.Tables("tracks_playlists"),tracks_playlistsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletracks_playlists) Is Nothing) Then
                Me.tabletracks_playlists.InitVars
            End If
        End If
        Me.tableFind_duplicates_for_tracks_1 = CType(MyBase.Tables("Find duplicates for tracks_1"),Find_duplicates_for_tracks_1DataTable)
        If (initTable = true) Then
            If (Not (Me.tableFind_duplicates_for_tracks_1) Is Nothing) Then
                Me.tableFind_duplicates_for_tracks_1.InitVars
            End If
        End If
        Me.tablePlaylist_Querry = CType(MyBase.Tables("Playlist Querry"),Playlist_QuerryDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePlaylist_Querry) Is Nothing) Then
                Me.tablePlaylist_Querry.InitVars
            End If
        End If
        Me.tableplaylists_Query = CType(MyBase.Tables("playlists Query"),playlists_QueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableplaylists_Query) Is Nothing) Then
                Me.tableplaylists_Query.InitVars
            End If
        End If
        Me.tablePlaylists1 = CType(MyBase.Tables("Playlists1"),Playlists1DataTable)
        If (initTable = true) Then
            If (Not (Me.tablePlaylists1) Is Nothing) Then
                Me.tablePlaylists1.InitVars
            End If
        End If
        Me.tableunion_tracks_Query = CType(MyBase.Tables("union_tracks Query"),union_tracks_QueryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableunion_tracks_Query) Is Nothing) Then
                Me.tableunion_tracks_Query.InitVars
            End If
        End If
        Me.relationplayliststracks_playlists = Me.Relations("playliststracks_playlists")
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "radiomachineDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/radiomachineDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableoptions = New optionsDataTable()
        MyBase.Tables.Add(Me.tableoptions)
        Me.tableplaylists = New playlistsDataTable()
        MyBase.Tables.Add(Me.tableplaylists)
        Me.tableProductions = New ProductionsDataTable()
        MyBase.Tables.Add(Me.tableProductions)
        Me.tableTracks = New TracksDataTable()
        MyBase.Tables.Add(Me.tableTracks)
        Me.tabletracks_1 = New tracks_1DataTable()
        MyBase.Tables.Add(Me.tabletracks_1)
        Me.tabletracks_playlists = New tracks_playlistsDataTable()
        MyBase.Tables.Add(Me.tabletracks_playlists)
        Me.tableFind_duplicates_for_tracks_1 = New Find_duplicates_for_tracks_1DataTable()
        MyBase.Tables.Add(Me.tableFind_duplicates_for_tracks_1)
        Me.tablePlaylist_Querry = New Playlist_QuerryDataTable()
        MyBase.Tables.Add(Me.tablePlaylist_Querry)
        Me.tableplaylists_Query = New playlists_QueryDataTable()
        MyBase.Tables.Add(Me.tableplaylists_Query)
        Me.tablePlaylists1 = New Playlists1DataTable()
        MyBase.Tables.Add(Me.tablePlaylists1)
        Me.tableunion_tracks_Query = New union_tracks_QueryDataTable()
        MyBase.Tables.Add(Me.tableunion_tracks_Query)
        Me.relationplayliststracks_playlists = New Global.System.Data.DataRelation("playliststracks_playlists", New Global.System.Data.DataColumn() {Me.tableplaylists.playlist_numberColumn}, New Global.System.Data.DataColumn() {Me.tabletracks_playlists.PlaylistsColumn}, false)
        Me.Relations.Add(Me.relationplayliststracks_playlists)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeoptions() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeplaylists() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeProductions() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeTracks() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializetracks_1() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializetracks_playlists() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeFind_duplicates_for_tracks_1() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializePlaylist_Querry() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeplaylists_Query() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializePlaylists1() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeunion_tracks_Query() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As radiomachineDataSet = New radiomachineDataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class optionsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnoption As Global.System.Data.DataColumn

        Private columnvalue As Global.System.Data.DataColumn

        Private columnautonumber As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "options"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property optionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnoption
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property valueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalue
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property autonumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnautonumber
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
         <Global.System.ComponentModel.Browsable(false)> _
         Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
         Public Default ReadOnly Property Item(ByVal index As Integer) As optionsRow
            Get
                Return CType(Me.Rows(index),optionsRow)
            End Get
        End Property

        Public Event optionsRowChanging As optionsRowChangeEventHandler

        Public Event optionsRowChanged As optionsRowChangeEventHandler

        Public Event optionsRowDeleting As optionsRowChangeEventHandler

        Public Event optionsRowDeleted As optionsRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddoptionsRow(ByVal row As optionsRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddoptionsRow(ByVal _option As String, ByVal value As String) As optionsRow
            Dim rowoptionsRow As optionsRow = CType(Me.NewRow,optionsRow)
            rowoptionsRow.ItemArray = New Object() {_option, value, Nothing}
            Me.Rows.Add(rowoptionsRow)
            Return rowoptionsRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByautonumber(ByVal autonumber As Integer) As optionsRow
            Return CType(Me.Rows.Find(New Object() {autonumber}),optionsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As optionsDataTable = CType(MyBase.Clone,optionsDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New optionsDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnoption = MyBase.Columns("option")
            Me.columnvalue = MyBase.Columns("value")
            Me.columnautonumber = MyBase.Columns("autonumber")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnoption = New Global.System.Data.DataColumn("option", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnoption.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "_option")
            Me.columnoption.ExtendedProperties.Add("Generator_UserColumnName", "option")
            MyBase.Columns.Add(Me.columnoption)
            Me.columnvalue = New Global.System.Data.DataColumn("value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalue)
            Me.columnautonumber = New Global.System.Data.DataColumn("autonumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnautonumber)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnautonumber}, true))
            Me.columnoption.MaxLength = 50
            Me.columnvalue.MaxLength = 200
            Me.columnautonumber.AutoIncrement = true
            Me.columnautonumber.AllowDBNull = false
            Me.columnautonumber.Unique = true
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewoptionsRow() As optionsRow
            Return CType(Me.NewRow,optionsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New optionsRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(optionsRow)
        End Function

    End Class

End Class
