Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' Works on the iTunes library through iTunes' COM interface, late bound: lists its playlists,
''' exports them and their songs, and embeds iTunes artwork into MP3 files.
''' </summary>
Public Class MediaManipulatorAPI
    Public Enum PlaylistFileFormats
        M3U = 0
    End Enum
    Public Enum PlaylistSortTypes
        Artist
        Song
        Album
    End Enum
    Public Enum SongNamingFormats
        FileNameAsIs
        ArtistSong
        ArtistAlbumSong
    End Enum

    Public Event OnPlaylistExporting(ByVal messages As List(Of String))
    Public Event OnArtworkEmbedding(ByVal messages As List(Of String))

    'Private objects
    Private _iTunes As Object

    '----------------------------------------------------------------------------------
    '   Method Name: New()
    '      Comments: Connects to iTunes. Throws when iTunes can't be reached.
    '----------------------------------------------------------------------------------
    Public Sub New()
        _iTunes = CreateObject("iTunes.Application")
    End Sub

    '----------------------------------------------------------------------------------
    '   Method Name: GetPlaylistNames()
    '      Comments: Returns the names of the library's playlists.
    '----------------------------------------------------------------------------------
    Public Function GetPlaylistNames() As List(Of String)
        GetPlaylistNames = New List(Of String)
        For Each playlist As Object In _iTunes.LibrarySource.Playlists
            GetPlaylistNames.Add(playlist.Name)
        Next
    End Function

    '----------------------------------------------------------------------------------
    '   Method Name: ExportPlaylists()
    '      Comments: Writes each named playlist's file paths, sorted, in each format into
    '                the output folder, replacing each regex match with the replace text.
    '----------------------------------------------------------------------------------
    Public Sub ExportPlaylists(ByVal playlistNames As List(Of String), ByVal strOutputFolder As String, ByVal sortType As PlaylistSortTypes, ByVal formats As List(Of PlaylistFileFormats), ByVal strRegEx As String, ByVal strReplaceText As String)
        For Each playlistName As String In playlistNames
            Dim tracks As New List(Of Track)
            For Each iTrack As Object In getFileTracks(playlistName)
                tracks.Add(New Track(iTrack.Name, iTrack.Artist, iTrack.Album, iTrack.Location))
            Next
            Select Case sortType
                Case PlaylistSortTypes.Song
                    tracks.Sort(Track.compareByName)
                Case PlaylistSortTypes.Album
                    tracks.Sort(Track.compareByAlbum)
                Case Else
                    tracks.Sort(Track.compareByArtist)
            End Select

            For Each format As PlaylistFileFormats In formats
                Select Case format
                    Case PlaylistFileFormats.M3U
                        Dim strFilePath As String = strOutputFolder & playlistName & ".m3u"
                        Dim lines As New List(Of String)
                        For Each track As Track In tracks
                            If strRegEx.Length = 0 Then
                                lines.Add(track.strFilePath)
                            Else
                                lines.Add(Regex.Replace(track.strFilePath, strRegEx, strReplaceText))
                            End If
                        Next
                        File.WriteAllLines(strFilePath, lines)
                        RaiseEvent OnPlaylistExporting(New List(Of String)({"Exported " & lines.Count & " song(s) of " & playlistName & " to " & strFilePath}))
                End Select
            Next
        Next
    End Sub

    '----------------------------------------------------------------------------------
    '   Method Name: ExportSongs()
    '      Comments: Copies each named playlist's song files into a subfolder of the
    '                output folder named after the playlist.
    '----------------------------------------------------------------------------------
    Public Sub ExportSongs(ByVal playlistNames As List(Of String), ByVal strOutputFolder As String, ByVal boolOverwrite As Boolean, ByVal namingFormat As SongNamingFormats)
        For Each playlistName As String In playlistNames
            Dim strFolderPath As String = strOutputFolder & playlistName & "\"
            Directory.CreateDirectory(strFolderPath)
            For Each iTrack As Object In getFileTracks(playlistName)
                Dim strLocation As String = iTrack.Location
                Dim strFileName As String
                Select Case namingFormat
                    Case SongNamingFormats.ArtistSong
                        strFileName = iTrack.Artist & " - " & iTrack.Name & Path.GetExtension(strLocation)
                    Case SongNamingFormats.ArtistAlbumSong
                        strFileName = iTrack.Artist & " - " & iTrack.Album & " - " & iTrack.Name & Path.GetExtension(strLocation)
                    Case Else
                        strFileName = Path.GetFileName(strLocation)
                End Select
                If boolOverwrite OrElse Not File.Exists(strFolderPath & strFileName) Then
                    File.Copy(strLocation, strFolderPath & strFileName, True)
                End If
            Next
        Next
    End Sub

    '----------------------------------------------------------------------------------
    '   Method Name: EmbedArtwork()
    '    Parameters: strWorkFolder - where the artwork is saved while it is embedded
    '      Comments: Embeds iTunes artwork into the library's MP3 files that have no
    '                picture. Returns the number of files that could not be done.
    '----------------------------------------------------------------------------------
    Public Function EmbedArtwork(ByVal strWorkFolder As String) As Integer
        EmbedArtwork = 0
        For Each iTrack As Object In _iTunes.LibraryPlaylist.Tracks
            If iTrack.Kind <> 1 Then Continue For
            Dim strLocation As String = iTrack.Location
            Try
                If strLocation.Length = 0 Then Throw New FileNotFoundException("file not found")
                If Not Path.GetExtension(strLocation).Equals(".mp3", StringComparison.OrdinalIgnoreCase) Then Continue For
                Using mp3File As TagLib.File = TagLib.File.Create(strLocation)
                    If mp3File.Tag.Pictures.Length > 0 OrElse iTrack.Artwork.Count = 0 Then Continue For
                    Dim artwork As Object = iTrack.Artwork.Item(1)
                    Dim strArtworkPath As String = strWorkFolder & "artwork" & If(artwork.Format = 2, ".png", ".jpg")
                    artwork.SaveArtworkToFile(strArtworkPath)
                    mp3File.Tag.Pictures = New TagLib.IPicture() {New TagLib.Picture(strArtworkPath)}
                    File.Delete(strArtworkPath)
                    mp3File.Save()
                End Using
            Catch ex As Exception
                EmbedArtwork += 1
                RaiseEvent OnArtworkEmbedding(New List(Of String)({iTrack.Artist & " - " & iTrack.Name & If(strLocation.Length = 0, "", " (" & strLocation & ")") & ": " & ex.Message}))
            End Try
        Next
    End Function

#Region "Private Methods"
    '----------------------------------------------------------------------------------
    '   Method Name: getFileTracks()
    '    Parameters: playlistName - the iTunes playlist
    '      Comments: Returns the playlist's tracks that are files on disk.
    '----------------------------------------------------------------------------------
    Private Function getFileTracks(ByVal playlistName As String) As List(Of Object)
        getFileTracks = New List(Of Object)
        For Each iTrack As Object In _iTunes.LibrarySource.Playlists.ItemByName(playlistName).Tracks
            If iTrack.Kind = 1 AndAlso iTrack.Location <> "" Then getFileTracks.Add(iTrack)
        Next
    End Function
#End Region
End Class
