' Stand-in for the outside library UltraID3Lib (namespace HundredMilesSoftware.UltraID3Lib),
' written for Song List Generator: only the members the program calls. The tags are read with
' TagLibSharp.

Namespace HundredMilesSoftware.UltraID3Lib

    ''' <summary>The ID3 tags of one MP3 file: ID3v2 text where present, else ID3v1.</summary>
    Public Class UltraID3
        Private _title As String = ""
        Private _artist As String = ""
        Private _album As String = ""

        Public ReadOnly Property Title As String
            Get
                Return _title
            End Get
        End Property

        Public ReadOnly Property Artist As String
            Get
                Return _artist
            End Get
        End Property

        Public ReadOnly Property Album As String
            Get
                Return _album
            End Get
        End Property

        ''' <summary>
        ''' Reads the tags of fileName. A missing, unreadable or non-MP3 file throws; a file with
        ''' no tags gives empty strings.
        ''' </summary>
        Public Sub Read(fileName As String)
            _title = ""
            _artist = ""
            _album = ""
            Using file As New TagLib.Mpeg.AudioFile(fileName, TagLib.ReadStyle.None)
                Dim v2 As TagLib.Id3v2.Tag = TryCast(file.GetTag(TagLib.TagTypes.Id3v2, False), TagLib.Id3v2.Tag)
                Dim v1 As TagLib.Id3v1.Tag = TryCast(file.GetTag(TagLib.TagTypes.Id3v1, False), TagLib.Id3v1.Tag)
                _title = FirstOf(FrameText(v2, "TIT2"), If(v1 Is Nothing, "", v1.Title))
                _artist = FirstOf(FrameText(v2, "TPE1"), If(v1 Is Nothing, "", String.Join("; ", v1.Performers)))
                _album = FirstOf(FrameText(v2, "TALB"), If(v1 Is Nothing, "", v1.Album))
            End Using
        End Sub

        ''' <summary>The text of an ID3v2 text frame, its values joined by "/" as ID3v2.3 stores them.</summary>
        Private Shared Function FrameText(tag As TagLib.Id3v2.Tag, frameId As String) As String
            If tag Is Nothing Then Return ""
            Dim frame As TagLib.Id3v2.TextInformationFrame =
                TagLib.Id3v2.TextInformationFrame.Get(tag, TagLib.ByteVector.FromString(frameId, TagLib.StringType.Latin1), False)
            If frame Is Nothing Then Return ""
            Return String.Join("/", frame.Text)
        End Function

        Private Shared Function FirstOf(preferred As String, fallback As String) As String
            If Not String.IsNullOrEmpty(preferred) Then Return preferred
            Return If(fallback, "")
        End Function
    End Class

End Namespace
