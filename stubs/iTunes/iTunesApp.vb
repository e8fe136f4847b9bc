' A stand-in for iTunes, which can't run here: not iTunes, only the few members of its COM
' interface that the program calls, under their iTunes names. It reads the library that iTunes
' exports, "iTunes Music Library.xml", from ITUNES_LIBRARY_XML or the user's My Music folder, and
' takes each track's artwork from "Album Artwork\<Persistent ID>.jpg" or ".png" beside that file.
Imports System.IO
Imports System.Xml

<System.Runtime.InteropServices.ProgId("iTunes.Application")>
Public Class iTunesApp
    Public ReadOnly LibrarySource As New iTunesSource
    Public ReadOnly LibraryPlaylist As New iTunesPlaylist

    Public Sub New()
        Dim strLibraryPath As String = Environment.GetEnvironmentVariable("ITUNES_LIBRARY_XML")
        If String.IsNullOrEmpty(strLibraryPath) Then
            strLibraryPath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyMusic), "iTunes", "iTunes Music Library.xml")
        End If
        Dim document As New XmlDocument With {.XmlResolver = Nothing}
        Using reader As XmlReader = XmlReader.Create(strLibraryPath, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore})
            document.Load(reader)
        End Using
        Dim strArtworkFolder As String = Path.Combine(Path.GetDirectoryName(Path.GetFullPath(strLibraryPath)), "Album Artwork")

        Dim library As Dictionary(Of String, XmlNode) = readDict(document.SelectSingleNode("/plist/dict"))
        Dim tracksById As New Dictionary(Of String, iTunesTrack)
        For Each trackDict As XmlNode In library("Tracks").SelectNodes("dict")
            Dim values As Dictionary(Of String, XmlNode) = readDict(trackDict)
            ' Every track that is not a file gets Kind 3 in this stub, whereas iTunes tells other
            ' kinds apart, such as 2 for a CD track.
            Dim track As New iTunesTrack With {
                .Name = text(values, "Name"), .Artist = text(values, "Artist"), .Album = text(values, "Album"),
                .Kind = If(text(values, "Track Type") = "File", 1, 3)}
            Dim strLocation As String = text(values, "Location")
            If strLocation.StartsWith("file://localhost/") Then
                Dim strFilePath As String = New Uri("file:///" & strLocation.Substring(17)).LocalPath
                If File.Exists(strFilePath) Then track.Location = strFilePath
            End If
            For Each strExtension As String In {".jpg", ".png"}
                Dim strArtworkPath As String = Path.Combine(strArtworkFolder, text(values, "Persistent ID") & strExtension)
                If File.Exists(strArtworkPath) Then track.Artwork.Add(New iTunesArtwork With {.Format = If(strExtension = ".png", 2, 1), .strFilePath = strArtworkPath})
            Next
            tracksById(text(values, "Track ID")) = track
            LibraryPlaylist.Tracks.Add(track)
        Next

        For Each playlistDict As XmlNode In library("Playlists").SelectNodes("dict")
            Dim values As Dictionary(Of String, XmlNode) = readDict(playlistDict)
            Dim playlist As New iTunesPlaylist With {.Name = text(values, "Name")}
            If values.ContainsKey("Playlist Items") Then
                For Each itemDict As XmlNode In values("Playlist Items").SelectNodes("dict")
                    playlist.Tracks.Add(tracksById(text(readDict(itemDict), "Track ID")))
                Next
            End If
            LibrarySource.Playlists.Add(playlist)
        Next
    End Sub

    ' A plist dict holds each value right after its key.
    Private Shared Function readDict(ByVal dict As XmlNode) As Dictionary(Of String, XmlNode)
        Dim values As New Dictionary(Of String, XmlNode)
        For Each key As XmlNode In dict.SelectNodes("key")
            values(key.InnerText) = key.NextSibling
        Next
        Return values
    End Function

    Private Shared Function text(ByVal values As Dictionary(Of String, XmlNode), ByVal strKey As String) As String
        Return If(values.ContainsKey(strKey), values(strKey).InnerText, String.Empty)
    End Function
End Class

Public Class iTunesCollection(Of T)
    Inherits List(Of T)

    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As T
        Get
            Return MyBase.Item(index - 1)
        End Get
    End Property
End Class

Public Class iTunesSource
    Public ReadOnly Playlists As New iTunesPlaylistCollection
End Class

Public Class iTunesPlaylistCollection
    Inherits iTunesCollection(Of iTunesPlaylist)

    Public Function ItemByName(ByVal name As String) As iTunesPlaylist
        Return Find(Function(playlist) playlist.Name = name)
    End Function
End Class

Public Class iTunesPlaylist
    Public Name As String = String.Empty
    Public ReadOnly Tracks As New iTunesCollection(Of iTunesTrack)
End Class

Public Class iTunesTrack
    Public Kind As Integer
    Public Name As String
    Public Artist As String
    Public Album As String
    Public Location As String = String.Empty
    Public ReadOnly Artwork As New iTunesCollection(Of iTunesArtwork)
End Class

Public Class iTunesArtwork
    Public Format As Integer
    Friend strFilePath As String

    Public Sub SaveArtworkToFile(ByVal filePath As String)
        File.Copy(strFilePath, filePath, True)
    End Sub
End Class
