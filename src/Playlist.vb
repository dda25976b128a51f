''' <summary>
''' Holds a playlist's settings in public, freely writable fields; only the started flag gets an
''' explicit initial value, False.
''' </summary>
Public Class Playlist
    Public Name As String
    Public Number As Integer
    Public StartTime As Date
    Public Duration As Integer
    Public Shuffle As Boolean
    Public AutoPlay As Boolean
    Public Description As String
    Public isStarted As Boolean = False

    Sub New()

    End Sub

End Class
