' Stand-in for iTunesLib, the COM type library of the iTunes program, with only the members that
' the iPod and iTunes device plug-ins call. It is plain .NET: one library (the "Library" source),
' an iPod source for each iPod configured in its state file, their playlists and tracks, and one
' encoder (MP3). Its state is shared by every instance in the process and kept in iTunesLib.xml in
' the working folder (read again when the working folder changes), so the library outlives a run as
' the real one does. An attached iPod is configured by adding <source kind="IPod" name="(its name)" />
' to that file.
Imports System.IO
Imports System.Runtime.InteropServices

Public Enum ITSourceKind
    ITSourceKindUnknown = 0
    ITSourceKindLibrary = 1
    ITSourceKindIPod = 2
End Enum

Public Enum ITPlaylistSearchField
    ITPlaylistSearchFieldAll = 0
    ITPlaylistSearchFieldSongNames = 5
End Enum

''' <summary>
''' The application. `New iTunesApp` creates an iTunesAppClass, as with the COM interop type.
''' </summary>
<CoClass(GetType(iTunesAppClass))>
Public Interface iTunesApp
    ReadOnly Property Sources() As IITSourceCollection
    ReadOnly Property LibrarySource() As IITSource
    ReadOnly Property LibraryPlaylist() As IITPlaylist
    ReadOnly Property Encoders() As IITEncoderCollection
    Property CurrentEncoder() As IITEncoder
    Function ConvertFile2(ByVal filePath As String) As IITConvertOperationStatus
    Function CreatePlaylistInSource(ByVal playlistName As String, ByVal source As IITSource) As IITPlaylist
End Interface

Public Interface IITSource
    ReadOnly Property Kind() As ITSourceKind
    ReadOnly Property Name() As String
    ReadOnly Property Playlists() As IITPlaylistCollection
End Interface

''' <summary>
''' The first playlist of a source lists all its tracks; the others are user playlists.
''' </summary>
Public Interface IITPlaylist
    ReadOnly Property Name() As String
    ReadOnly Property Tracks() As IITTrackCollection
    ''' <summary>Tracks whose text contains searchText (any case); Nothing when none does.</summary>
    Function Search(ByVal searchText As String, ByVal searchFields As ITPlaylistSearchField) As IITTrackCollection
    Function AddFile(ByVal filePath As String) As IITOperationStatus
    Function AddTrack(ByVal track As IITTrack) As IITTrack
    ''' <summary>Another playlist of the same source, by name; Nothing when there is none.</summary>
    Function ItemByName(ByVal name As String) As IITPlaylist
End Interface

Public Interface IITTrack
    ReadOnly Property Name() As String
    Property Comment() As String
    ''' <summary>0 to 100; 20 is one star.</summary>
    Property Rating() As Integer
    ReadOnly Property KindAsString() As String
    ReadOnly Property Location() As String
    ''' <summary>From a source's first playlist: removes the track from the source; otherwise only from that playlist.</summary>
    Sub Delete()
End Interface

Public Interface IITEncoder
    ReadOnly Property Name() As String
    ReadOnly Property Format() As String
End Interface

Public Interface IITOperationStatus
    ReadOnly Property InProgress() As Boolean
    ReadOnly Property Tracks() As IITTrackCollection
End Interface

Public Interface IITConvertOperationStatus
    Inherits IITOperationStatus
End Interface

''' <summary>Collections count from 1, as COM collections do.</summary>
Public Interface IITSourceCollection
    Inherits IEnumerable
    ReadOnly Property Count() As Integer
    ReadOnly Property Item(ByVal index As Integer) As IITSource
    ReadOnly Property ItemByName(ByVal name As String) As IITSource
End Interface

Public Interface IITPlaylistCollection
    Inherits IEnumerable
    ReadOnly Property Count() As Integer
    ReadOnly Property Item(ByVal index As Integer) As IITPlaylist
    ReadOnly Property ItemByName(ByVal name As String) As IITPlaylist
End Interface

Public Interface IITTrackCollection
    Inherits IEnumerable
    ReadOnly Property Count() As Integer
    ReadOnly Property Item(ByVal index As Integer) As IITTrack
    ReadOnly Property ItemByName(ByVal name As String) As IITTrack
End Interface

Public Interface IITEncoderCollection
    Inherits IEnumerable
    ReadOnly Property Count() As Integer
    ReadOnly Property Item(ByVal index As Integer) As IITEncoder
End Interface

Public Class iTunesAppClass
    Implements iTunesApp

    Public ReadOnly Property Sources() As IITSourceCollection Implements iTunesApp.Sources
        Get
            SyncLock Store.Lock
                Dim l As New List(Of IITSource)
                For Each s As SourceData In Store.AllSources
                    l.Add(New SourceItem(s))
                Next
                Return New SourceCollection(l)
            End SyncLock
        End Get
    End Property

    Public ReadOnly Property LibrarySource() As IITSource Implements iTunesApp.LibrarySource
        Get
            Return New SourceItem(Store.Library)
        End Get
    End Property

    Public ReadOnly Property LibraryPlaylist() As IITPlaylist Implements iTunesApp.LibraryPlaylist
        Get
            Return New PlaylistItem(Store.Library.Playlists(0))
        End Get
    End Property

    Public ReadOnly Property Encoders() As IITEncoderCollection Implements iTunesApp.Encoders
        Get
            Return New EncoderCollection(Store.Encoders)
        End Get
    End Property

    Public Property CurrentEncoder() As IITEncoder Implements iTunesApp.CurrentEncoder
        Get
            Return Store.CurrentEncoder
        End Get
        Set(ByVal value As IITEncoder)
            Store.CurrentEncoder = value
        End Set
    End Property

    ''' <summary>
    ''' Converts the file with the current encoder into the stand-in's Converted folder and adds the
    ''' result to the library. The one encoder writes MP3, from MP3 files only.
    ''' </summary>
    Public Function ConvertFile2(ByVal filePath As String) As IITConvertOperationStatus Implements iTunesApp.ConvertFile2
        If Not Path.GetExtension(filePath).Equals(".mp3", StringComparison.OrdinalIgnoreCase) Then
            Throw New NotSupportedException("The " & Store.CurrentEncoder.Name & " converts MP3 files only: " & filePath)
        End If
        Dim folder As String = Path.Combine(Path.GetDirectoryName(Store.FilePath), "Converted")
        Directory.CreateDirectory(folder)
        Dim target As String = Path.Combine(folder, CStr(Store.NextID) & "_" & Path.GetFileName(filePath))
        ' The file is copied unchanged, not re-encoded, unlike iTunes, which encodes it with the
        ' current encoder and finishes the conversion in the background.
        File.Copy(filePath, target, True)
        Return CType(LibraryPlaylist.AddFile(target), IITConvertOperationStatus)
    End Function

    Public Function CreatePlaylistInSource(ByVal playlistName As String, ByVal source As IITSource) As IITPlaylist Implements iTunesApp.CreatePlaylistInSource
        SyncLock Store.Lock
            Dim s As SourceData = CType(source, SourceItem).Data
            Dim p As New PlaylistData(playlistName, s, New List(Of TrackData))
            s.Playlists.Add(p)
            Store.Save()
            Return New PlaylistItem(p)
        End SyncLock
    End Function
End Class

#Region "State"

Friend Class TrackData
    Public ID As Integer
    Public Name As String
    Public Comment As String
    Public Rating As Integer
    Public Kind As String
    Public Location As String
End Class

Friend Class SourceData
    Public Kind As ITSourceKind
    Public Name As String
    Public Tracks As New List(Of TrackData)
    Public Playlists As New List(Of PlaylistData)
End Class

Friend Class PlaylistData
    Public Name As String
    Public Source As SourceData
    Public Tracks As List(Of TrackData)
    Public Sub New(ByVal name As String, ByVal source As SourceData, ByVal tracks As List(Of TrackData))
        Me.Name = name
        Me.Source = source
        Me.Tracks = tracks
    End Sub
    Public ReadOnly Property IsMain() As Boolean
        Get
            Return Source.Playlists(0) Is Me
        End Get
    End Property
End Class

''' <summary>
''' The one state of the process: read from iTunesLib.xml in the working folder on first use (and
''' again when the working folder has changed) and written back after each change.
''' </summary>
Friend NotInheritable Class Store
    Public Shared ReadOnly Lock As New Object
    Public Shared Encoders As New List(Of IITEncoder)(New IITEncoder() {New Encoder("MP3 Encoder", "MP3")})
    Public Shared CurrentEncoder As IITEncoder = Encoders(0)
    Private Shared _sources As List(Of SourceData)
    Private Shared _nextID As Integer = 1
    Private Shared _filePath As String

    Public Shared ReadOnly Property FilePath() As String
        Get
            Load()
            Return _filePath
        End Get
    End Property

    Public Shared ReadOnly Property AllSources() As List(Of SourceData)
        Get
            Load()
            Return _sources
        End Get
    End Property

    Public Shared ReadOnly Property Library() As SourceData
        Get
            Return AllSources(0)
        End Get
    End Property

    Public Shared Function NextID() As Integer
        SyncLock Lock
            Load()
            _nextID += 1
            Return _nextID - 1
        End SyncLock
    End Function

    Private Shared Sub Load()
        SyncLock Lock
            Dim filePath As String = Path.Combine(Environment.CurrentDirectory, "iTunesLib.xml")
            If _sources IsNot Nothing AndAlso filePath = _filePath Then Return
            _filePath = filePath
            _sources = New List(Of SourceData)
            Dim doc As New Xml.XmlDocument
            If File.Exists(_filePath) Then doc.Load(_filePath)
            If doc.DocumentElement IsNot Nothing Then
                If doc.DocumentElement.HasAttribute("nextID") Then _nextID = CInt(doc.DocumentElement.GetAttribute("nextID"))
                For Each xs As Xml.XmlElement In doc.DocumentElement.SelectNodes("source")
                    Dim s As New SourceData
                    s.Kind = CType([Enum].Parse(GetType(ITSourceKind), "ITSourceKind" & xs.GetAttribute("kind")), ITSourceKind)
                    s.Name = xs.GetAttribute("name")
                    For Each xt As Xml.XmlElement In xs.SelectNodes("track")
                        Dim t As New TrackData
                        t.ID = CInt(xt.GetAttribute("id"))
                        t.Name = xt.GetAttribute("name")
                        If xt.HasAttribute("comment") Then t.Comment = xt.GetAttribute("comment")
                        t.Rating = CInt(xt.GetAttribute("rating"))
                        t.Kind = xt.GetAttribute("kind")
                        t.Location = xt.GetAttribute("location")
                        s.Tracks.Add(t)
                    Next
                    For Each xp As Xml.XmlElement In xs.SelectNodes("playlist")
                        If s.Playlists.Count = 0 Then
                            s.Playlists.Add(New PlaylistData(xp.GetAttribute("name"), s, s.Tracks))
                        Else
                            Dim p As New PlaylistData(xp.GetAttribute("name"), s, New List(Of TrackData))
                            For Each xi As Xml.XmlElement In xp.SelectNodes("item")
                                p.Tracks.Add(s.Tracks.Find(Function(t) t.ID = CInt(xi.GetAttribute("id"))))
                            Next
                            s.Playlists.Add(p)
                        End If
                    Next
                    ' An iPod written into the file by hand has no playlist yet: its first one is named after it.
                    If s.Playlists.Count = 0 Then s.Playlists.Add(New PlaylistData(s.Name, s, s.Tracks))
                    If s.Kind = ITSourceKind.ITSourceKindLibrary Then _sources.Insert(0, s) Else _sources.Add(s)
                Next
            End If
            If _sources.Count = 0 OrElse _sources(0).Kind <> ITSourceKind.ITSourceKindLibrary Then
                Dim lib1 As New SourceData
                lib1.Kind = ITSourceKind.ITSourceKindLibrary
                lib1.Name = "Library"
                lib1.Playlists.Add(New PlaylistData("Library", lib1, lib1.Tracks))
                _sources.Insert(0, lib1)
                Save()
            End If
        End SyncLock
    End Sub

    Public Shared Sub Save()
        SyncLock Lock
            Dim doc As New Xml.XmlDocument
            Dim root As Xml.XmlElement = doc.AppendChild(doc.CreateElement("iTunesLib"))
            root.SetAttribute("nextID", CStr(_nextID))
            For Each s As SourceData In _sources
                Dim xs As Xml.XmlElement = root.AppendChild(doc.CreateElement("source"))
                xs.SetAttribute("kind", s.Kind.ToString.Substring("ITSourceKind".Length))
                xs.SetAttribute("name", s.Name)
                For Each t As TrackData In s.Tracks
                    Dim xt As Xml.XmlElement = xs.AppendChild(doc.CreateElement("track"))
                    xt.SetAttribute("id", CStr(t.ID))
                    xt.SetAttribute("name", t.Name)
                    If t.Comment IsNot Nothing Then xt.SetAttribute("comment", t.Comment)
                    xt.SetAttribute("rating", CStr(t.Rating))
                    xt.SetAttribute("kind", t.Kind)
                    xt.SetAttribute("location", t.Location)
                Next
                For Each p As PlaylistData In s.Playlists
                    Dim xp As Xml.XmlElement = xs.AppendChild(doc.CreateElement("playlist"))
                    xp.SetAttribute("name", p.Name)
                    If Not p.IsMain Then
                        For Each t As TrackData In p.Tracks
                            CType(xp.AppendChild(doc.CreateElement("item")), Xml.XmlElement).SetAttribute("id", CStr(t.ID))
                        Next
                    End If
                Next
            Next
            doc.Save(_filePath)
        End SyncLock
    End Sub

    ''' <summary>
    ''' A new track for a file: its name and comment come from the file's tag (the name from the file
    ''' name when the tag has no title), its kind from the file type.
    ''' </summary>
    Public Shared Function NewTrack(ByVal filePath As String) As TrackData
        Dim t As New TrackData
        t.ID = NextID()
        t.Location = filePath
        t.Name = Path.GetFileNameWithoutExtension(filePath)
        Try
            Using f As TagLib.File = TagLib.File.Create(filePath)
                If Not String.IsNullOrEmpty(f.Tag.Title) Then t.Name = f.Tag.Title
                t.Comment = f.Tag.Comment
            End Using
        Catch ex As TagLib.UnsupportedFormatException
        Catch ex As TagLib.CorruptFileException
        End Try
        Select Case Path.GetExtension(filePath).ToLowerInvariant
            Case ".mp3"
                t.Kind = "MPEG audio file"
            Case ".m4a", ".aac"
                t.Kind = "AAC audio file"
            Case ".wav"
                t.Kind = "WAV audio file"
            Case ".aif", ".aiff"
                t.Kind = "AIFF audio file"
            Case Else
                t.Kind = Path.GetExtension(filePath).TrimStart("."c).ToUpperInvariant & " file"
        End Select
        Return t
    End Function
End Class

#End Region

#Region "Objects handed out"

Friend Class SourceItem
    Implements IITSource
    Public ReadOnly Data As SourceData
    Public Sub New(ByVal data As SourceData)
        Me.Data = data
    End Sub
    Public ReadOnly Property Kind() As ITSourceKind Implements IITSource.Kind
        Get
            Return Data.Kind
        End Get
    End Property
    Public ReadOnly Property Name() As String Implements IITSource.Name
        Get
            Return Data.Name
        End Get
    End Property
    Public ReadOnly Property Playlists() As IITPlaylistCollection Implements IITSource.Playlists
        Get
            SyncLock Store.Lock
                Return New PlaylistCollection(Data.Playlists.ConvertAll(Of IITPlaylist)(Function(p) New PlaylistItem(p)))
            End SyncLock
        End Get
    End Property
End Class

Friend Class PlaylistItem
    Implements IITPlaylist
    Private ReadOnly _data As PlaylistData
    Public Sub New(ByVal data As PlaylistData)
        _data = data
    End Sub
    Public ReadOnly Property Name() As String Implements IITPlaylist.Name
        Get
            Return _data.Name
        End Get
    End Property
    Public ReadOnly Property Tracks() As IITTrackCollection Implements IITPlaylist.Tracks
        Get
            SyncLock Store.Lock
                Return New TrackCollection(_data.Tracks.ConvertAll(Of IITTrack)(Function(t) New TrackItem(t, _data)))
            End SyncLock
        End Get
    End Property

    Public Function Search(ByVal searchText As String, ByVal searchFields As ITPlaylistSearchField) As IITTrackCollection Implements IITPlaylist.Search
        If String.IsNullOrEmpty(searchText) Then Return Nothing
        Dim found As New List(Of IITTrack)
        SyncLock Store.Lock
            For Each t As TrackData In _data.Tracks
                Dim text As String = t.Name
                ' With the All field, this stub searches only the name, comment and kind. iTunes
                ' also matches other fields, such as artist, album and composer.
                If searchFields = ITPlaylistSearchField.ITPlaylistSearchFieldAll Then text &= vbLf & t.Comment & vbLf & t.Kind
                If text.IndexOf(searchText, StringComparison.OrdinalIgnoreCase) >= 0 Then found.Add(New TrackItem(t, _data))
            Next
        End SyncLock
        If found.Count = 0 Then Return Nothing
        Return New TrackCollection(found)
    End Function

    ''' <summary>
    ''' Adds the file to the source (once: a file already there is not added again) and to this
    ''' playlist. Done at once, so the status is never in progress.
    ''' </summary>
    Public Function AddFile(ByVal filePath As String) As IITOperationStatus Implements IITPlaylist.AddFile
        If Not File.Exists(filePath) Then Throw New FileNotFoundException("Cannot add a missing file.", filePath)
        SyncLock Store.Lock
            Dim t As TrackData = _data.Source.Tracks.Find(Function(x) x.Location = filePath)
            If t Is Nothing Then
                t = Store.NewTrack(filePath)
                _data.Source.Tracks.Add(t)
            End If
            If Not _data.Tracks.Contains(t) Then _data.Tracks.Add(t)
            Store.Save()
            Return New OperationStatus(New TrackItem(t, _data))
        End SyncLock
    End Function

    ''' <summary>
    ''' A track of this source is put into this playlist; a track of another source is copied into
    ''' this one.
    ''' </summary>
    Public Function AddTrack(ByVal track As IITTrack) As IITTrack Implements IITPlaylist.AddTrack
        SyncLock Store.Lock
            Dim t As TrackData = CType(track, TrackItem).Data
            If Not _data.Source.Tracks.Contains(t) Then
                Dim copy As TrackData = Store.NewTrack(t.Location)
                copy.Name = t.Name
                copy.Comment = t.Comment
                copy.Rating = t.Rating
                _data.Source.Tracks.Add(copy)
                t = copy
            End If
            If Not _data.Tracks.Contains(t) Then _data.Tracks.Add(t)
            Store.Save()
            Return New TrackItem(t, _data)
        End SyncLock
    End Function

    Public Function ItemByName(ByVal name As String) As IITPlaylist Implements IITPlaylist.ItemByName
        Return New SourceItem(_data.Source).Playlists.ItemByName(name)
    End Function
End Class

Friend Class TrackItem
    Implements IITTrack
    Public ReadOnly Data As TrackData
    Private ReadOnly _playlist As PlaylistData
    Public Sub New(ByVal data As TrackData, ByVal playlist As PlaylistData)
        Me.Data = data
        _playlist = playlist
    End Sub
    Public ReadOnly Property Name() As String Implements IITTrack.Name
        Get
            Return Data.Name
        End Get
    End Property
    Public Property Comment() As String Implements IITTrack.Comment
        Get
            Return Data.Comment
        End Get
        ''' <summary>Kept with the track and written into the file's tag, as the program does.</summary>
        Set(ByVal value As String)
            SyncLock Store.Lock
                Data.Comment = value
                Store.Save()
                Try
                    Using f As TagLib.File = TagLib.File.Create(Data.Location)
                        f.Tag.Comment = value
                        f.Save()
                    End Using
                Catch ex As TagLib.UnsupportedFormatException
                Catch ex As TagLib.CorruptFileException
                End Try
            End SyncLock
        End Set
    End Property
    Public Property Rating() As Integer Implements IITTrack.Rating
        Get
            Return Data.Rating
        End Get
        Set(ByVal value As Integer)
            SyncLock Store.Lock
                Data.Rating = value
                Store.Save()
            End SyncLock
        End Set
    End Property
    Public ReadOnly Property KindAsString() As String Implements IITTrack.KindAsString
        Get
            Return Data.Kind
        End Get
    End Property
    Public ReadOnly Property Location() As String Implements IITTrack.Location
        Get
            Return Data.Location
        End Get
    End Property
    Public Sub Delete() Implements IITTrack.Delete
        SyncLock Store.Lock
            If _playlist.IsMain Then
                For Each p As PlaylistData In _playlist.Source.Playlists
                    If Not p.IsMain Then p.Tracks.Remove(Data)
                Next
                _playlist.Source.Tracks.Remove(Data)
            Else
                _playlist.Tracks.Remove(Data)
            End If
            Store.Save()
        End SyncLock
    End Sub
End Class

Friend Class Encoder
    Implements IITEncoder
    Private ReadOnly _name As String
    Private ReadOnly _format As String
    Public Sub New(ByVal name As String, ByVal format As String)
        _name = name
        _format = format
    End Sub
    Public ReadOnly Property Name() As String Implements IITEncoder.Name
        Get
            Return _name
        End Get
    End Property
    Public ReadOnly Property Format() As String Implements IITEncoder.Format
        Get
            Return _format
        End Get
    End Property
End Class

Friend Class OperationStatus
    Implements IITConvertOperationStatus
    Private ReadOnly _tracks As IITTrackCollection
    Public Sub New(ByVal track As IITTrack)
        _tracks = New TrackCollection(New List(Of IITTrack)(New IITTrack() {track}))
    End Sub
    Public ReadOnly Property InProgress() As Boolean Implements IITOperationStatus.InProgress
        Get
            ' iTunes reports True while an add or convert is still running, and callers poll it.
            ' This stub always reports False, because its work is finished before the status is
            ' returned.
            Return False
        End Get
    End Property
    Public ReadOnly Property Tracks() As IITTrackCollection Implements IITOperationStatus.Tracks
        Get
            Return _tracks
        End Get
    End Property
End Class

Friend Class SourceCollection
    Implements IITSourceCollection
    Private ReadOnly _items As List(Of IITSource)
    Public Sub New(ByVal items As List(Of IITSource))
        _items = items
    End Sub
    Public ReadOnly Property Count() As Integer Implements IITSourceCollection.Count
        Get
            Return _items.Count
        End Get
    End Property
    Public ReadOnly Property Item(ByVal index As Integer) As IITSource Implements IITSourceCollection.Item
        Get
            Return _items(index - 1)
        End Get
    End Property
    Public ReadOnly Property ItemByName(ByVal name As String) As IITSource Implements IITSourceCollection.ItemByName
        Get
            Return _items.Find(Function(x) x.Name = name)
        End Get
    End Property
    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return _items.GetEnumerator
    End Function
End Class

Friend Class PlaylistCollection
    Implements IITPlaylistCollection
    Private ReadOnly _items As List(Of IITPlaylist)
    Public Sub New(ByVal items As List(Of IITPlaylist))
        _items = items
    End Sub
    Public ReadOnly Property Count() As Integer Implements IITPlaylistCollection.Count
        Get
            Return _items.Count
        End Get
    End Property
    Public ReadOnly Property Item(ByVal index As Integer) As IITPlaylist Implements IITPlaylistCollection.Item
        Get
            Return _items(index - 1)
        End Get
    End Property
    Public ReadOnly Property ItemByName(ByVal name As String) As IITPlaylist Implements IITPlaylistCollection.ItemByName
        Get
            Return _items.Find(Function(x) x.Name = name)
        End Get
    End Property
    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return _items.GetEnumerator
    End Function
End Class

Friend Class TrackCollection
    Implements IITTrackCollection
    Private ReadOnly _items As List(Of IITTrack)
    Public Sub New(ByVal items As List(Of IITTrack))
        _items = items
    End Sub
    Public ReadOnly Property Count() As Integer Implements IITTrackCollection.Count
        Get
            Return _items.Count
        End Get
    End Property
    Public ReadOnly Property Item(ByVal index As Integer) As IITTrack Implements IITTrackCollection.Item
        Get
            Return _items(index - 1)
        End Get
    End Property
    Public ReadOnly Property ItemByName(ByVal name As String) As IITTrack Implements IITTrackCollection.ItemByName
        Get
            Return _items.Find(Function(x) x.Name = name)
        End Get
    End Property
    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return _items.GetEnumerator
    End Function
End Class

Friend Class EncoderCollection
    Implements IITEncoderCollection
    Private ReadOnly _items As List(Of IITEncoder)
    Public Sub New(ByVal items As List(Of IITEncoder))
        _items = items
    End Sub
    Public ReadOnly Property Count() As Integer Implements IITEncoderCollection.Count
        Get
            Return _items.Count
        End Get
    End Property
    Public ReadOnly Property Item(ByVal index As Integer) As IITEncoder Implements IITEncoderCollection.Item
        Get
            Return _items(index - 1)
        End Get
    End Property
    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return _items.GetEnumerator
    End Function
End Class

#End Region
