Public Class AutoDJ_Productions

    Public AdBreakPlaying As Boolean = False
    Public HasProductions As Boolean = False
    Public BreaksPerHour As Short 'Global variable used for code in frmMain

    Private RandomNumberGenerator As New System.Random
    Private dsProductions As New DataSet()

    'Production Type Arrays
    Private StationID(15) As Short
    Private Trailer(15) As Short
    Private Commercial(15, 15) As Short

    Private StationIDCount As Short 'Station ID Counting Variable
    Private TrailerCount As Short 'Trailer Counting Variable
    Private AdvertiserCount As Short 'Advertiser Counting Variable
    Private CommercialCount(15) As Short 'Commercial Counting Variable

    Private AdvertiserSequence() As Short 'Used to hold an array of random numbers.. see SetAdvertiserSequence routine
    Private AdSequenceIndex As Short

    Private ProductionType As Short

    Private NumberPerBreak() As Short
    Private NumberPerBreakIndex As Short
    Private CommercialsPlayedInBreak As Short 'Counts the number of commercials played in a single break, used with NumberperBreakIndex



    ''' <summary>
    ''' Arrays, advertiser order and break sizes are only set up when the query returned rows. With
    ''' HasProductions False, NumberPerBreak stays Nothing, so NextItem must not be called.
    ''' </summary>
    Public Sub New()
        BuildProductionDataset()

        If dsProductions.Tables.Count > 0 AndAlso dsProductions.Tables(0).Rows.Count > 0 Then
            HasProductions = True
            FillArrays()
            SetAdvertiserSequence(AdvertiserCount)
            GetNumberPerBreak(AdvertiserCount)
        End If

    End Sub
    Public Sub BuildProductionDataset()
        'Creates the Dataset Containing the Productions
        Dim MasterFile As String = Application.StartupPath & "\radiomachine.mdb" 'Stores the Name of the MasterFile
        Dim Connection As New System.Data.OleDb.OleDbConnection() 'Creates the Connectionstring
        Connection.ConnectionString = "Data Source=" & Chr(34) & MasterFile & Chr(34) & ";" & _
                                      "Jet OLEDB:Engine Type=4;" & _
                                      "Provider=" & Chr(34) & "Microsoft.Jet.OLEDB.4.0" & Chr(34) & ";"
        ' Sorting by Advertiser puts each advertiser's commercials next to each other, which
        ' FillArrays needs to group them.
        Dim cmdSQLString As New System.Data.OleDb.OleDbCommand("SELECT [Index],[Name],[Type],[Advertiser],[FileName] From Productions WHERE [Type] = 'Commercial' OR [Type] = 'Station_ID' OR [Type] = 'Trailer' ORDER BY [Advertiser]", Connection)
        Dim dsCommand As New System.Data.OleDb.OleDbDataAdapter() 'Opens the Specified Database as a Dataset
        dsCommand.SelectCommand = cmdSQLString
        Try
            Connection.Open()
            ' The DataSet is cleared before Fill so that calling this again replaces the rows
            ' instead of adding them a second time.
            dsProductions.Clear()
            dsCommand.Fill(dsProductions)

        Catch objException As Exception
            MsgBox(objException.ToString)
        Finally
            If Connection.State = ConnectionState.Open Then Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Stores row numbers from the dataset in the type arrays. Each write index is capped at 15 so
    ''' it stays inside the 16-slot arrays.
    ''' </summary>
    Private Sub FillArrays()
        Dim CommercialIndex As Short = -1
        Dim IDIndex As Short 'Keeps track of the current position of the Array
        Dim TrailerIndex As Short 'Keeps track of the current position of the Array
        Dim Advertiser As Short 'Array Index for the Commercial Array that separates commercials based on their advertiser

        For i As Short = 0 To dsProductions.Tables(0).Rows.Count - 1
            If Not IsDBNull(dsProductions.Tables(0).Rows(i).Item("Type")) Then
                If dsProductions.Tables(0).Rows(i).Item("Type").Equals("Station_ID") Then
                    StationID(IDIndex) = i
                    IDIndex += 1
                    If IDIndex > 15 Then IDIndex = 15
                ElseIf dsProductions.Tables(0).Rows(i).Item("Type").Equals("Trailer") Then
                    Trailer(TrailerIndex) = i
                    TrailerIndex += 1
                    If TrailerIndex > 15 Then TrailerIndex = 15
                ElseIf dsProductions.Tables(0).Rows(i).Item("Type").Equals("Commercial") Then
                    ' CommercialIndex picks the advertiser row and Advertiser the slot within it.
                    ' A commercial is compared with the previous commercial stored for the current
                    ' advertiser.
                    If CommercialIndex = -1 Then
                        CommercialIndex = 0 : Advertiser = 0 'First Commercial Index
                    ElseIf dsProductions.Tables(0).Rows(i).Item("Advertiser").Equals(dsProductions.Tables(0).Rows(Commercial(CommercialIndex, Advertiser)).Item("Advertiser")) Then
                        'Checks the Advertiser Index with the previous record, and increases the counter if they are equal (we want to keep this counter at zero if the new record contains a new advertiser)
                        Advertiser += 1
                        If Advertiser > 15 Then Advertiser = 15
                    Else
                        'If they are not equal, then this is a new advertiser, he is therefore assigned with index 0 in the commercial array
                        CommercialIndex += 1 'increases the count for the number of Adveriserers
                        If CommercialIndex > 15 Then CommercialIndex = 15
                        Advertiser = 0
                    End If
                    Commercial(CommercialIndex, Advertiser) = i
                    ' This is rewritten on every commercial, so it ends as the number of slots
                    ' filled for that advertiser.
                    CommercialCount(CommercialIndex) = Advertiser + 1
                End If
            End If
        Next
        StationIDCount = IDIndex
        TrailerCount = TrailerIndex
        ' CommercialIndex is still -1 when there are no commercials, which gives AdvertiserCount =
        ' 0.
        AdvertiserCount = CommercialIndex + 1

    End Sub
    ''' <summary>
    ''' Builds a random order of 0 to Length-1 by drawing without replacement. Example with Length
    ''' 4: draw 1 from 0,1,2,3 and keep 0,2,3; draw 2 and keep 0,3; and so on. Each advertiser
    ''' appears exactly once. Length 0 gives an empty array.
    ''' </summary>
    Public Sub SetAdvertiserSequence(ByVal Length As Short)
        'SetAdvertiserSequence creates a random array containing the index to the number of advertisers
        'Uses a random generator to get a value within the range of 0 to the number of advertisers (length) - 1
        Dim Sequence(Length - 1) As Short
        Dim TempArray(Length - 1) As Short
        Dim NewLength As Short = Length
        Dim Index As Short 'this is the commercials that are sequentially added from 0 to length -1 (ie 0,1,2,3 etc.) before any numbers are drawn randomly in the procedure
        Dim RandomValue As Short 'This gets the random value from the commercials for the sequence that will be added to the array
        Dim j As Short 'this acts as an intemediate step for moving array values down so that the equation RandomValue + 1 doesn't go out of the range of Index as it reduces

        For Index = 0 To Length - 1
            Sequence(Index) = Index
        Next

        For Index = 0 To Length - 1
            RandomValue = RandomNumberGenerator.Next(NewLength)
            TempArray(Index) = Sequence(RandomValue)

            ' Closes the gap left by the drawn value so that the first NewLength-1 entries are the
            ' values not yet used.
            For j = RandomValue To NewLength - 2
                Sequence(j) = Sequence(j + 1)
            Next

            NewLength -= 1
        Next
        AdvertiserSequence = TempArray
    End Sub
    ''' <summary>
    ''' Deals the advertisers round-robin across the breaks of an hour. Example: 7 advertisers in 2
    ''' breaks gives 4,3, and 11 advertisers in 3 breaks gives 4,4,3.
    ''' </summary>
    Private Sub GetNumberPerBreak(ByVal AdvertiserCount As Short)
        Dim Index As Short
        Dim Breaks As Short
        If AdvertiserCount < 10 Then Breaks = 2 Else Breaks = 3
        BreaksPerHour = Breaks
        ReDim NumberPerBreak(Breaks - 1)
        Dim Counter As Short

        Do
            For Index = 0 To Breaks - 1
                NumberPerBreak(Index) += 1
                Counter += 1
                If Counter = AdvertiserCount Then Exit Do
            Next

        Loop While Counter < AdvertiserCount


    End Sub
    Public Enum Type
        Play_StationID
        Play_Commercial
        Play_Trailer
    End Enum

    ''' <summary>
    ''' A break runs as a station ID, then that break's share of commercials, then a trailer, and
    ''' then the next break starts again with a station ID. Types with no entries are skipped.
    ''' AdBreakPlaying stays True while more items of the current break follow.
    ''' </summary>
    Public Function NextItem() As Track
        Dim RecordNumber As Short
        Dim CommercialNumber As Short
        Dim PlaybackCount As Short
        Dim Item As New Track

        If ProductionType = Type.Play_StationID And StationIDCount = 0 Then
            ProductionType = Type.Play_Commercial
        End If

        ' A break with no commercials goes straight to the trailer, if there is one, and still
        ' moves on to the next break size.
        If ProductionType = Type.Play_Commercial AndAlso (AdvertiserCount = 0 Or NumberPerBreak(NumberPerBreakIndex) = 0) Then
            If TrailerCount > 0 Then ProductionType = Type.Play_Trailer
            NumberPerBreakIndex += 1
            If NumberPerBreakIndex = NumberPerBreak.Length Then NumberPerBreakIndex = 0
        End If

        Select Case ProductionType
            Case Type.Play_StationID
                CommercialNumber = RandomNumberGenerator.Next(StationIDCount)
                RecordNumber = StationID(CommercialNumber)

                If AdvertiserCount > 0 And NumberPerBreak(NumberPerBreakIndex) > 0 Then
                    ProductionType = Type.Play_Commercial
                    AdBreakPlaying = True
                ElseIf TrailerCount > 0 Then
                    ProductionType = Type.Play_Trailer
                    AdBreakPlaying = True
                Else
                    AdBreakPlaying = False
                End If
                ' A break with no commercials moves on to the next break size here.
                If ProductionType <> Type.Play_Commercial Then NumberPerBreakIndex += 1
                If NumberPerBreakIndex = NumberPerBreak.Length Then NumberPerBreakIndex = 0

            Case Type.Play_Commercial

                CommercialNumber = AdvertiserSequence(AdSequenceIndex)
                ' Which of the advertiser's commercials plays is chosen at random.
                PlaybackCount = RandomNumberGenerator.Next(CommercialCount(CommercialNumber))

                RecordNumber = Commercial(CommercialNumber, PlaybackCount)
                AdSequenceIndex += 1
                ' The advertiser order is reshuffled only after every advertiser has played once.
                ' This way no advertiser repeats before all the others have had a spot.
                If AdSequenceIndex = AdvertiserCount Then SetAdvertiserSequence(AdvertiserCount) : AdSequenceIndex = 0

                CommercialsPlayedInBreak += 1

                If CommercialsPlayedInBreak >= NumberPerBreak(NumberPerBreakIndex) Then
                    If TrailerCount > 0 Then
                        ProductionType = Type.Play_Trailer
                        AdBreakPlaying = True
                    Else
                        AdBreakPlaying = False
                        ProductionType = Type.Play_StationID
                    End If

                    CommercialsPlayedInBreak = 0

                    ' Break sizes are used in turn, so consecutive breaks follow the
                    ' NumberPerBreak pattern.
                    NumberPerBreakIndex += 1
                    If NumberPerBreakIndex = NumberPerBreak.Length Then NumberPerBreakIndex = 0
                End If

            Case Type.Play_Trailer
                CommercialNumber = RandomNumberGenerator.Next(TrailerCount)
                RecordNumber = Trailer(CommercialNumber)
                ProductionType = Type.Play_StationID
                AdBreakPlaying = False

        End Select
        ' Empty database fields become empty strings in the Track.
        If IsDBNull(dsProductions.Tables(0).Rows(RecordNumber).Item("Name")) Then Item.Title = "" Else Item.Title = dsProductions.Tables(0).Rows(RecordNumber).Item("Name")
        If IsDBNull(dsProductions.Tables(0).Rows(RecordNumber).Item("Type")) Then Item.Type = "" Else Item.Type = dsProductions.Tables(0).Rows(RecordNumber).Item("Type")
        If IsDBNull(dsProductions.Tables(0).Rows(RecordNumber).Item("Advertiser")) Then Item.Advertiser = "" Else Item.Advertiser = dsProductions.Tables(0).Rows(RecordNumber).Item("Advertiser")
        If IsDBNull(dsProductions.Tables(0).Rows(RecordNumber).Item("FileName")) Then Item.FilePath = "" Else Item.FilePath = dsProductions.Tables(0).Rows(RecordNumber).Item("FileName")
        Return Item
    End Function
End Class

Public Class AutoDJ_Music

    Private RandomNumberGenerator As New System.Random

    Private PoolCount As Integer
    Private Pool() As Integer

    Private TotalTracks As Integer
    ''' <summary>
    ''' This starts at -1 so the first call returns track 0.
    ''' </summary>
    Private RunningTotalofTracks As Integer = -1

    Private ShufflePlay As Boolean

    Public PlaylistFinished As Boolean = False

    Public Sub New(ByVal TrackCount As Integer, ByVal Shuffle As Boolean)
        ShufflePlay = Shuffle
        TotalTracks = TrackCount
        If Shuffle Then PoolCount = TrackCount : ReDim Pool(TrackCount - 1) : FillPool()

    End Sub
    Private Sub FillPool()
        For i As Integer = 0 To Pool.Length - 1
            Pool(i) = i
        Next

    End Sub
    ''' <summary>
    ''' Draws without replacement: the chosen entry is removed and the pool shrinks by one. The
    ''' first TrackCount calls therefore return every track exactly once.
    ''' </summary>
    Private Function GetNumberInSequence() As Integer
        Dim RandomPosition As Integer
        Dim Temp As Integer
        RandomPosition = RandomNumberGenerator.Next(PoolCount)
        Temp = Pool(RandomPosition)

        For i As Integer = RandomPosition To PoolCount - 2
            Pool(i) = Pool(i + 1)
        Next
        PoolCount -= 1
        Return Temp
    End Function
    Public Function NextItem() As Integer
        RunningTotalofTracks += 1
        Dim PlayItem As Integer
        If ShufflePlay = True Then
            PlayItem = GetNumberInSequence()
        Else
            PlayItem = RunningTotalofTracks
        End If

        ' This is set on the call that returns the last of TotalTracks items.
        If RunningTotalofTracks = TotalTracks - 1 Then PlaylistFinished = True

        Return PlayItem

    End Function

End Class
