' Stand-in for the ID3COM tag library (a COM component that reads and writes the ID3 v1 and v2
' tags of an MP3 file). Only the members HappyFish and its device plug-ins call are here; the
' reading and writing is handed on to TagLibSharp.
Imports System.Runtime.InteropServices

''' <summary>
''' The tag of one MP3 file: Link it to the file, read or set the fields, then save the
''' version 1 and/or version 2 tag. Fields read as Nothing when the file has no value for them.
''' </summary>
<CoClass(GetType(ID3ComTagClass))>
Public Interface ID3ComTag
    Sub Link(ByVal FileName As String)
    Property Artist() As String
    Property Album() As String
    Property Title() As String
    Property Genre() As String
    Property Comment() As String
    Sub SaveV1Tag()
    Sub SaveV2Tag()
End Interface

Public Class ID3ComTagClass
    Implements ID3ComTag

    Private _fileName As String
    Private _artist As String
    Private _album As String
    Private _title As String
    Private _genre As String
    Private _comment As String

    ''' <summary>
    ''' Reads the file's tag fields (the version 2 tag first, then version 1).
    ''' </summary>
    Public Sub Link(ByVal FileName As String) Implements ID3ComTag.Link
        _fileName = FileName
        Using f As TagLib.File = TagLib.File.Create(FileName)
            Dim t As TagLib.Tag = f.Tag
            _artist = t.FirstPerformer
            _album = t.Album
            _title = t.Title
            _genre = t.FirstGenre
            _comment = t.Comment
        End Using
    End Sub

    Public Property Artist() As String Implements ID3ComTag.Artist
        Get
            Return _artist
        End Get
        Set(ByVal value As String)
            _artist = value
        End Set
    End Property

    Public Property Album() As String Implements ID3ComTag.Album
        Get
            Return _album
        End Get
        Set(ByVal value As String)
            _album = value
        End Set
    End Property

    Public Property Title() As String Implements ID3ComTag.Title
        Get
            Return _title
        End Get
        Set(ByVal value As String)
            _title = value
        End Set
    End Property

    Public Property Genre() As String Implements ID3ComTag.Genre
        Get
            Return _genre
        End Get
        Set(ByVal value As String)
            _genre = value
        End Set
    End Property

    Public Property Comment() As String Implements ID3ComTag.Comment
        Get
            Return _comment
        End Get
        Set(ByVal value As String)
            _comment = value
        End Set
    End Property

    Public Sub SaveV1Tag() Implements ID3ComTag.SaveV1Tag
        Save(TagLib.TagTypes.Id3v1)
    End Sub

    Public Sub SaveV2Tag() Implements ID3ComTag.SaveV2Tag
        Save(TagLib.TagTypes.Id3v2)
    End Sub

    ''' <summary>
    ''' Writes the fields into the file's tag of the given version, creating that tag when the
    ''' file has none; the file's other tag is left as it is.
    ''' </summary>
    Private Sub Save(ByVal version As TagLib.TagTypes)
        Using f As TagLib.File = TagLib.File.Create(_fileName)
            Dim t As TagLib.Tag = f.GetTag(version, True)
            t.Performers = If(_artist Is Nothing, New String() {}, New String() {_artist})
            t.Album = _album
            t.Title = _title
            t.Genres = If(_genre Is Nothing, New String() {}, New String() {_genre})
            t.Comment = _comment
            f.Save()
        End Using
    End Sub

End Class
