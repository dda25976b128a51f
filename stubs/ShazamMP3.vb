' Stand-in for the ShazamMP3 library's cMP3File (MP3 ID3 tag and MPEG length reader), only the
' members frmMain.ReadTagInfo uses. The reading is done by TagLibSharp.

Namespace Global.ShazamMP3

    Public Class cID3Tags
        Public Property Title As String = ""
        Public Property Artist As String = ""
        Public Property Album As String = ""
        Public Property Genre As String = ""
        Public Property Year As String = ""
    End Class

    Public Class cMPEGHeader
        ''' <summary>Length of the audio, rounded to whole seconds.</summary>
        Public Property Duration As Integer
    End Class

    Public Class cMP3File
        Private mHasID3Tag, mHasMPEG As Boolean
        Private mTags As New cID3Tags
        Private mHeader As New cMPEGHeader

        Public ReadOnly Property HasID3Tag As Boolean
            Get
                Return mHasID3Tag
            End Get
        End Property

        Public ReadOnly Property HasMPEG As Boolean
            Get
                Return mHasMPEG
            End Get
        End Property

        Public ReadOnly Property ID3Tags As cID3Tags
            Get
                Return mTags
            End Get
        End Property

        Public ReadOnly Property MPEGHeader As cMPEGHeader
            Get
                Return mHeader
            End Get
        End Property

        ''' <summary>Reads the file as MP3; False if it cannot be read or holds no MPEG audio.</summary>
        Public Function ReadFile(ByVal path As String) As Boolean
            mHasID3Tag = False
            mHasMPEG = False
            mTags = New cID3Tags
            mHeader = New cMPEGHeader
            Try
                Using f As TagLib.File = TagLib.File.Create(path, "taglib/mp3", TagLib.ReadStyle.Average)
                    mHasID3Tag = (f.TagTypesOnDisk And (TagLib.TagTypes.Id3v1 Or TagLib.TagTypes.Id3v2)) <> 0
                    If mHasID3Tag Then
                        Dim t As TagLib.Tag = f.Tag
                        mTags.Title = If(t.Title, "")
                        mTags.Artist = String.Join("/", t.Performers)   ' ID3v2.3 text keeps "AC/DC" whole
                        mTags.Album = If(t.Album, "")
                        mTags.Genre = String.Join("/", t.Genres)
                        mTags.Year = If(t.Year = 0, "", t.Year.ToString())
                    End If
                    If f.Properties IsNot Nothing Then
                        For Each c As TagLib.ICodec In f.Properties.Codecs
                            If TypeOf c Is TagLib.Mpeg.AudioHeader Then mHasMPEG = True
                        Next
                    End If
                    If mHasMPEG Then mHeader.Duration = CInt(Math.Round(f.Properties.Duration.TotalSeconds, MidpointRounding.AwayFromZero))
                End Using
            Catch ex As Exception
                Return False
            End Try
            Return mHasMPEG
        End Function
    End Class

End Namespace
