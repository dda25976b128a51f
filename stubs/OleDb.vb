' Stand-in for the Jet OLE DB provider (System.Data.OleDb): these classes replace Mono's OleDb
' types, which only throw NotImplementedException, and hand the work on to SQLite through
' Mono.Data.Sqlite. The .mdb files they open are SQLite databases made from src/*.sql.
' Only the members the program calls are here. The program's Jet SQL is translated where SQLite
' differs (see JetSql); dates are stored as text "yyyy-MM-dd HH:mm:ss[.fffffff]", the form
' Mono.Data.Sqlite writes a Date parameter in, so comparing them as text compares the dates.
Option Strict On

Imports System.Collections.Generic
Imports System.Data.Common
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>A Jet connection string opens the SQLite file named by its Data Source.</summary>
    Public Class OleDbConnection
        Inherits DbConnection

        Friend ReadOnly Inner As New SqliteConnection()
        Private _connectionString As String = ""

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>
        ''' Takes Data Source (quoted or not) out of a string such as
        ''' Data Source="C:\dir\radiomachine.mdb";Jet OLEDB:Engine Type=4;Provider="Microsoft.Jet.OLEDB.4.0";
        ''' Backslashes become "/" because native SQLite does not see MONO_IOMAP. A missing file
        ''' fails on Open, as with Jet, and is never created.
        ''' </summary>
        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                _connectionString = If(value, "")
                Dim m As Match = Regex.Match(_connectionString, "Data Source\s*=\s*(?:""([^""]*)""|([^;]*))", RegexOptions.IgnoreCase)
                Dim builder As New SqliteConnectionStringBuilder()
                builder.DataSource = (m.Groups(1).Value & m.Groups(2).Value).Trim().Replace("\"c, "/"c)
                builder.FailIfMissing = True
                Inner.ConnectionString = builder.ConnectionString
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Inner.DataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Overrides Sub Open()
            Inner.Open()
        End Sub

        Public Overrides Sub Close()
            Inner.Close()
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Inner.ChangeDatabase(databaseName)
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return Inner.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function
    End Class

    ''' <summary>Runs the program's Jet SQL, translated by JetSql, on the SQLite connection.</summary>
    Public Class OleDbCommand
        Inherits DbCommand

        Friend ReadOnly Inner As New SqliteCommand()
        Private _connection As OleDbConnection
        Private _commandText As String = ""
        Private ReadOnly _parameters As New OleDbParameterCollection(Inner)

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        ''' <summary>Returns the SQL as the program wrote it; SQLite gets the translation.</summary>
        Public Overrides Property CommandText As String
            Get
                Return _commandText
            End Get
            Set(value As String)
                _commandText = If(value, "")
                Inner.CommandText = JetSql.ToSqlite(_commandText)
            End Set
        End Property

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _connection
            End Get
            Set(value As OleDbConnection)
                _connection = value
                Inner.Connection = If(value Is Nothing, Nothing, value.Inner)
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(value As DbConnection)
                Connection = DirectCast(value, OleDbConnection)
            End Set
        End Property

        ''' <summary>Parameters bind to the ? marks by position; their names are not used.</summary>
        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return Inner.Parameters
            End Get
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return Inner.Transaction
            End Get
            Set(value As DbTransaction)
                Inner.Transaction = DirectCast(value, SqliteTransaction)
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer
            Get
                Return Inner.CommandTimeout
            End Get
            Set(value As Integer)
                Inner.CommandTimeout = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return Inner.CommandType
            End Get
            Set(value As CommandType)
                Inner.CommandType = value
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean

        Public Overrides Property UpdatedRowSource As UpdateRowSource
            Get
                Return Inner.UpdatedRowSource
            End Get
            Set(value As UpdateRowSource)
                Inner.UpdatedRowSource = value
            End Set
        End Property

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Inner.ExecuteReader())
        End Function

        ''' <summary>Used by the data adapter's Fill and FillSchema.</summary>
        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return Inner.ExecuteReader(behavior)
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return Inner.ExecuteNonQuery()
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Return Inner.ExecuteScalar()
        End Function

        Public Overrides Sub Prepare()
            Inner.Prepare()
        End Sub

        Public Overrides Sub Cancel()
            Inner.Cancel()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return Inner.CreateParameter()
        End Function
    End Class

    ''' <summary>Only AddWithValue, which the program calls.</summary>
    Public Class OleDbParameterCollection
        Private ReadOnly _command As SqliteCommand

        Friend Sub New(command As SqliteCommand)
            _command = command
        End Sub

        ''' <summary>The name ("@x") is kept but SQLite binds the value to the next ? mark.</summary>
        Public Function AddWithValue(parameterName As String, value As Object) As DbParameter
            Return _command.Parameters.AddWithValue(parameterName, value)
        End Function
    End Class

    ''' <summary>Forward-only reader: Read, Item by name or index, Close.</summary>
    Public Class OleDbDataReader
        Private ReadOnly _reader As SqliteDataReader

        Friend Sub New(reader As SqliteDataReader)
            _reader = reader
        End Sub

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return _reader(name)
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Object
            Get
                Return _reader(index)
            End Get
        End Property

        Public Function Read() As Boolean
            Return _reader.Read()
        End Function

        Public Sub Close()
            _reader.Close()
        End Sub
    End Class

    ''' <summary>
    ''' Fill, FillSchema and Update come from DbDataAdapter. A row whose command
    ''' (InsertCommand, UpdateCommand or DeleteCommand, by row state) is not set gets the one
    ''' the adapter's OleDbCommandBuilder makes, as Jet's builder supplies it: so Added rows are
    ''' inserted even where the program assigned GetInsertCommand or GetUpdateCommand to
    ''' UpdateCommand.
    ''' </summary>
    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        Friend Builder As OleDbCommandBuilder

        Protected Overrides Sub OnRowUpdating(value As RowUpdatingEventArgs)
            If value.Command IsNot Nothing OrElse Builder Is Nothing Then Return
            Dim command As OleDbCommand = Nothing
            Select Case value.StatementType
                Case StatementType.Insert : command = Builder.GetInsertCommand()
                Case StatementType.Update : command = Builder.GetUpdateCommand()
                Case StatementType.Delete : command = Builder.GetDeleteCommand()
            End Select
            If command Is Nothing Then Return
            ' Bind the row's values here; keys in WHERE take the row's original values.
            For Each p As SqliteParameter In command.Inner.Parameters
                p.Value = value.Row(p.SourceColumn, p.SourceVersion)
            Next
            value.Command = command
        End Sub
    End Class

    ''' <summary>
    ''' Makes INSERT, UPDATE and DELETE for the one table of the adapter's SELECT, with the
    ''' column names quoted by QuotePrefix and QuoteSuffix ([ and ] when not set). Auto-number
    ''' columns are left out of INSERT and SET; UPDATE and DELETE find the row by its key columns.
    ''' The newest builder made for an adapter is the one its Update uses.
    ''' </summary>
    Public Class OleDbCommandBuilder
        Private ReadOnly _adapter As OleDbDataAdapter
        Private _builtFrom As String
        Private _insert, _update, _delete As OleDbCommand
        Private _noKey As Boolean

        Public Property QuotePrefix As String = ""
        Public Property QuoteSuffix As String = ""

        Public Sub New(adapter As OleDbDataAdapter)
            _adapter = adapter
            adapter.Builder = Me
        End Sub

        Public Function GetInsertCommand() As OleDbCommand
            Build()
            Return _insert
        End Function

        Public Function GetUpdateCommand() As OleDbCommand
            Build()
            If _noKey Then Throw New InvalidOperationException("Dynamic SQL generation for the UpdateCommand is not supported against a SelectCommand that does not return any key column information.")
            Return _update
        End Function

        Public Function GetDeleteCommand() As OleDbCommand
            Build()
            If _noKey Then Throw New InvalidOperationException("Dynamic SQL generation for the DeleteCommand is not supported against a SelectCommand that does not return any key column information.")
            Return _delete
        End Function

        Private Function Quote(name As String) As String
            If String.IsNullOrEmpty(QuotePrefix) Then Return "[" & name & "]"
            Return QuotePrefix & name & QuoteSuffix
        End Function

        ''' <summary>Reads the SELECT's columns from SQLite and makes the three commands once.</summary>
        Private Sub Build()
            Dim selectCommand As OleDbCommand = TryCast(_adapter.SelectCommand, OleDbCommand)
            If selectCommand Is Nothing OrElse selectCommand.Connection Is Nothing Then
                Throw New InvalidOperationException("The DataAdapter.SelectCommand property needs to be initialized.")
            End If
            Dim builtFrom As String = selectCommand.CommandText & "|" & QuotePrefix & QuoteSuffix
            If _insert IsNot Nothing AndAlso builtFrom = _builtFrom AndAlso _insert.Connection Is selectCommand.Connection Then Return

            Dim connection As OleDbConnection = selectCommand.Connection
            Dim wasClosed As Boolean = connection.State <> ConnectionState.Open
            Dim schema As DataTable
            If wasClosed Then connection.Open()
            Try
                Using reader As SqliteDataReader = selectCommand.Inner.ExecuteReader(CommandBehavior.SchemaOnly Or CommandBehavior.KeyInfo)
                    schema = reader.GetSchemaTable()
                End Using
            Finally
                If wasClosed Then connection.Close()
            End Try

            Dim table As String = Nothing
            Dim columns As New List(Of DataRow)
            For Each column As DataRow In schema.Rows
                If CBool(column("IsHidden")) OrElse Convert.IsDBNull(column("BaseColumnName")) OrElse CStr(column("BaseColumnName")) = "" Then Continue For
                Dim baseTable As String = CStr(column("BaseTableName"))
                If table Is Nothing Then table = baseTable
                If Not String.Equals(table, baseTable, StringComparison.OrdinalIgnoreCase) Then
                    Throw New InvalidOperationException("Dynamic SQL generation is not supported against multiple base tables.")
                End If
                columns.Add(column)
            Next
            If table Is Nothing Then Throw New InvalidOperationException("Dynamic SQL generation is not supported against a SelectCommand that does not return any base table information.")

            Dim insert As New OleDbCommand("", connection)
            Dim update As New OleDbCommand("", connection)
            Dim delete As New OleDbCommand("", connection)
            Dim insertNames, insertMarks, sets, updateWhere, deleteWhere As New List(Of String)
            For Each column As DataRow In columns
                Dim name As String = Quote(CStr(column("BaseColumnName")))
                Dim source As String = CStr(column("ColumnName"))
                If Not CBool(column("IsAutoIncrement")) Then
                    insertNames.Add(name)
                    insertMarks.Add(AddParameter(insert, source, DataRowVersion.Current))
                    sets.Add(name & " = " & AddParameter(update, source, DataRowVersion.Current))
                End If
            Next
            For Each column As DataRow In columns
                If Not CBool(column("IsKey")) Then Continue For
                Dim name As String = Quote(CStr(column("BaseColumnName")))
                Dim source As String = CStr(column("ColumnName"))
                updateWhere.Add(name & " = " & AddParameter(update, source, DataRowVersion.Original))
                deleteWhere.Add(name & " = " & AddParameter(delete, source, DataRowVersion.Original))
            Next
            insert.CommandText = "INSERT INTO " & Quote(table) & " (" & String.Join(", ", insertNames) & ") VALUES (" & String.Join(", ", insertMarks) & ")"
            update.CommandText = "UPDATE " & Quote(table) & " SET " & String.Join(", ", sets) & " WHERE " & String.Join(" AND ", updateWhere)
            delete.CommandText = "DELETE FROM " & Quote(table) & " WHERE " & String.Join(" AND ", deleteWhere)
            _insert = insert
            _update = update
            _delete = delete
            _noKey = deleteWhere.Count = 0
            _builtFrom = builtFrom
        End Sub

        Private Shared Function AddParameter(command As OleDbCommand, sourceColumn As String, version As DataRowVersion) As String
            Dim parameter As New SqliteParameter("@p" & (command.Inner.Parameters.Count + 1).ToString(CultureInfo.InvariantCulture))
            parameter.SourceColumn = sourceColumn
            parameter.SourceVersion = version
            command.Inner.Parameters.Add(parameter)
            Return parameter.ParameterName
        End Function
    End Class

    ''' <summary>Rewrites the Jet SQL the program uses into SQL that SQLite takes.</summary>
    Friend Module JetSql

        Friend Function ToSqlite(sql As String) As String
            ' DELETE * FROM t and DELETE [a],[b] FROM t delete whole rows in Jet: DELETE FROM t.
            sql = Regex.Replace(sql, "^\s*DELETE\s+.*?\bFROM\b", "DELETE FROM", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            ' #m/d/yyyy h:m:s# becomes 'yyyy-MM-dd HH:mm:ss', the form the dates are stored in.
            sql = Regex.Replace(sql, "#(\d{1,2}/\d{1,2}/\d{4}(?:\s+\d{1,2}:\d{1,2}(?::\d{1,2})?)?)#", AddressOf DateLiteral)
            ' month(x) and year(x) become whole numbers read from the stored date.
            sql = Regex.Replace(sql, "\b(month|year)\s*\(([^()]*)\)", AddressOf DatePart, RegexOptions.IgnoreCase)
            Return sql
        End Function

        Private Function DateLiteral(m As Match) As String
            Dim formats() As String = {"M/d/yyyy H:m:s", "M/d/yyyy H:m", "M/d/yyyy"}
            Dim value As Date = Date.ParseExact(Regex.Replace(m.Groups(1).Value, "\s+", " "), formats, CultureInfo.InvariantCulture, DateTimeStyles.None)
            Return "'" & value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
        End Function

        Private Function DatePart(m As Match) As String
            Dim format As String = If(m.Groups(1).Value.ToLowerInvariant() = "month", "%m", "%Y")
            Return "CAST(strftime('" & format & "', " & m.Groups(2).Value & ") AS INTEGER)"
        End Function
    End Module

End Namespace
