''' <summary>
''' One production that AutoDJ_Productions.NextItem hands to the Playing Next list.
''' </summary>
Public Class Track
    Public Title As String
    Public Type As String
    Public Advertiser As String
    Public FilePath As String
End Class
