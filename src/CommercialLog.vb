' Lists commercials from the radiomachineLog.mdb Access database next to the program for one
' advertiser in a chosen month and year. On load the form sets both date pickers to the previous
' month and fills the advertiser combo box with the distinct advertisers from Tracks_played. The
' search button runs a parameterised Jet query and binds the result table named "Table" to the
' grid. It adds a three-column table style the first time, and shows the row count in Label4.
Imports System.Data.OleDb

Public Class CommercialLog
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region
    ''' <summary>
    ''' Set after the first successful search so the grid gets exactly one table style mapped to
    ''' "Table"; later searches reuse it.
    ''' </summary>
    Dim TablesAlreadyAdded As Boolean

    Private Sub CommercialLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' In January, Month - 1 is 0, which DateSerial rolls back to December of the previous
        ' year, so both pickers show last month.
        dtpMonth.Value = DateSerial(Now.Year, Now.Month - 1, 1)
        dtpYear.Value = (DateSerial(Now.Year, Now.Month - 1, 1))
        UpdatePickList()

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click

        Dim MyConn As OleDbConnection
        Dim MyCmd As OleDbCommand
        Dim Adapter As OleDbDataAdapter
        Dim MyData As DataSet
        Dim DBPath As String
        Dim iMonth As Integer
        Dim iYear As Integer

        DBPath = Application.StartupPath & "\radiomachineLog.mdb"


        MyConn = New OleDbConnection()
        ' The path is wrapped in Chr(34) quotes so a startup folder with spaces still parses; the
        ' provider is Jet 4.0.
        MyConn.ConnectionString = "Data Source=" & Chr(34) & DBPath & Chr(34)
        MyConn.ConnectionString &= ";Jet OLEDB:Engine Type=4;"
        MyConn.ConnectionString &= "Provider=" & Chr(34)
        MyConn.ConnectionString &= "Microsoft.Jet.OLEDB.4.0" & Chr(34) & ";"

        ' Only the month of dtpMonth and the year of dtpYear are used, so each picker contributes
        ' one part of the period.
        iMonth = dtpMonth.Value.Month
        iYear = dtpYear.Value.Year


        Dim strAdvertiser As String
        ' SelectedItem is Nothing when no advertiser is chosen.
        strAdvertiser = cboAdvertiser.SelectedItem

        MyCmd = New OleDbCommand
        MyCmd.Connection = MyConn
        ' Month and year are concatenated in as integers, while the advertiser goes through the
        ' positional ? placeholder, matched by order rather than by the "@advertiser" name.
        MyCmd.CommandText = "SELECT advertiser, name, time_played FROM Tracks_played WHERE (month(time_played) = " & iMonth & ") And (year(time_played) = " & iYear & ") And ((advertiser) = ?) And ((type) = 'Commercial') ORDER BY time_played;"
        ' A missing selection binds the empty string, so only rows whose advertiser equals ""
        ' match, and rows with a null advertiser never do.
        MyCmd.Parameters.AddWithValue("@advertiser", If(strAdvertiser, String.Empty))
        MyData = New DataSet()
        Adapter = New OleDbDataAdapter()
        Adapter.SelectCommand = MyCmd

        Try
            MyConn.Open()
            ' Fill names its first result table "Table", the name the binding, the table style and
            ' the count below depend on.
            Adapter.Fill(MyData)
            ' SetDataBinding keeps the table style's columns on a later search, which Mono's grid
            ' drops when DataSource alone changes.
            DataGrid1.SetDataBinding(MyData, "Table")
            DataGrid1.DataMember = "Table"
            If TablesAlreadyAdded = False Then
                Dim ts1 As New DataGridTableStyle
                ts1.MappingName = "Table"

                Dim boundColumn As DataGridTextBoxColumn
                boundColumn = New DataGridTextBoxColumn
                boundColumn.MappingName = "advertiser"
                boundColumn.HeaderText = "Advertiser"
                boundColumn.Width = 150
                ts1.GridColumnStyles.Add(boundColumn)

                boundColumn = New DataGridTextBoxColumn
                boundColumn.MappingName = "name"
                boundColumn.HeaderText = "Name"
                boundColumn.Width = 150
                ts1.GridColumnStyles.Add(boundColumn)

                boundColumn = New DataGridTextBoxColumn
                boundColumn.MappingName = "time_played"
                boundColumn.HeaderText = "Time Played"
                boundColumn.Width = 150
                ts1.GridColumnStyles.Add(boundColumn)

                DataGrid1.TableStyles.Add(ts1)

                TablesAlreadyAdded = True
            End If
            ' Tables(0) is the filled "Table", so the count is one row per play of a matching
            ' commercial.
            Label4.Text = "Commercials played " & MyData.Tables(0).Rows.Count.ToString & " times."

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            'Gotta remember to clean up!   The Pool is finite!
            If MyConn.State = ConnectionState.Open Then MyConn.Close()
            If MyData IsNot Nothing Then MyData = Nothing   'destroy objects 
        End Try
    End Sub

    ''' <summary>
    ''' Called once from Load; items are appended without clearing, so calling it again would
    ''' duplicate entries.
    ''' </summary>
    Private Sub UpdatePickList()

        Dim DBPath As String
        Dim myConn As OleDbConnection
        Dim myData As OleDbDataReader

        DBPath = Application.StartupPath & "\radiomachineLog.mdb"
        myConn = New OleDbConnection()
        myConn.ConnectionString = "Data Source=" & Chr(34) & DBPath & Chr(34) & ";Jet OLEDB:Engine Type=4;Provider=" & Chr(34) & "Microsoft.Jet.OLEDB.4.0" & Chr(34) & ";"
        Dim myCmd As New OleDbCommand("SELECT DISTINCT [Advertiser] from [Tracks_played]", myConn)

        Try
            myConn.Open()
            myData = myCmd.ExecuteReader()
            Do While myData.Read()
                ' Null and empty advertiser values are skipped, so the combo box only offers names
                ' that can be selected.
                If Not IsDBNull(myData(0)) Then
                    Dim StrAdvertiser As String = myData(0)
                    If StrAdvertiser <> "" Then cboAdvertiser.Items.Add(StrAdvertiser)
                End If
            Loop
            myData.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            If myConn.State = ConnectionState.Open Then myConn.Close()
            If myData IsNot Nothing Then myData = Nothing
        End Try
    End Sub
End Class
