Imports QualaRo

''' <summary>
''' The rules the jobs rest on: Track's sort keys and comparisons, and the export branches and
''' error paths of MediaManipulatorAPI, called directly.
''' </summary>
Public Class RuleTests
    <Fact>
    Public Sub TrackSortKeysAndComparisonFallbacks()
        Dim track As New Track("The ...Song!", "A Band", "¡Album", "x.mp3")
        ' Sort keys are lower case, with a leading article and leading punctuation dropped; the
        ' trailing ! stays.
        Assert.Equal({"song!", "band", "album"}, {track.strName, track.strArtist, track.strAlbum})
        ' A name of punctuation only leaves an empty key, and empty fields do not throw.
        Assert.Equal("", New Track("?!", "", "", "").strName)

        Dim first As New Track("b", "artist", "album1", "1")
        Dim second As New Track("a", "artist", "album2", "2")
        Dim third As New Track("a", "artist", "album1", "3")
        Dim tracks As New List(Of Track)({first, second, third})
        ' All three share an artist, so the order 3, 1, 2 shows the fallback to album and then to
        ' song name.
        tracks.Sort(Track.compareByArtist)
        Assert.Equal({"3", "1", "2"}, tracks.Select(Function(t) t.strFilePath))
        ' Album1 holds 3 and 1, ordered by name, a before b; album2 follows.
        tracks.Sort(Track.compareByAlbum)
        Assert.Equal({"3", "1", "2"}, tracks.Select(Function(t) t.strFilePath))
        tracks.Sort(Track.compareByName)
        ' Only the last place is checked, since both tracks named a come before b.
        Assert.Equal("1", tracks.Last().strFilePath)
    End Sub

    <Fact>
    Public Sub ExportPlaylistsWithEmptyRegexKeepsPaths()
        Dim library As New TestLibrary
        Dim strFolder As String = library.newFolder("playlists")
        ' An empty pattern skips Regex.Replace, so the replace text x is never applied; the album
        ' keys believe, help and zoo put c, a, b in that order.
        Call New MediaManipulatorAPI().ExportPlaylists(New List(Of String)({"Mix"}), strFolder, MediaManipulatorAPI.PlaylistSortTypes.Album, New List(Of MediaManipulatorAPI.PlaylistFileFormats)({MediaManipulatorAPI.PlaylistFileFormats.M3U}), "", "x")
        Assert.Equal({library.filePath("c.mp3"), library.filePath("a.mp3"), library.filePath("b.mp3")}, File.ReadAllLines(library.filePath("playlists/Mix.m3u")))
    End Sub

    <Fact>
    Public Sub ExportSongsWithOverwriteReplacesExistingFiles()
        Dim library As New TestLibrary
        Dim strFolder As String = library.newFolder("songs")
        Directory.CreateDirectory(library.filePath("songs/Library"))
        File.WriteAllText(library.filePath("songs/Library/a.mp3"), "old")
        Call New MediaManipulatorAPI().ExportSongs(New List(Of String)({"Library"}), strFolder, True, MediaManipulatorAPI.SongNamingFormats.FileNameAsIs)
        ' Library's d.ogg is copied because getFileTracks filters only on Kind and a nonempty
        ' Location; e.mp3, which has no file, is not.
        Assert.Equal({"a.mp3", "b.mp3", "c.mp3", "d.ogg"}, Directory.GetFiles(library.filePath("songs/Library")).Select(Function(strFile) Path.GetFileName(strFile)).OrderBy(Function(strName) strName))
        ' With overwrite on, the old text is replaced by a.mp3's bytes.
        Assert.Equal(File.ReadAllBytes(library.filePath("a.mp3")), File.ReadAllBytes(library.filePath("songs/Library/a.mp3")))
    End Sub

    <Fact>
    Public Sub ExportPlaylistsThrowsOnBadRegexOrMissingFolder()
        Dim library As New TestLibrary
        Dim mediaManipulator As New MediaManipulatorAPI()
        Dim formats As New List(Of MediaManipulatorAPI.PlaylistFileFormats)({MediaManipulatorAPI.PlaylistFileFormats.M3U})
        ' The unbalanced ( fails inside Regex.Replace, before any file is written; ThrowsAny also
        ' accepts exception types derived from ArgumentException.
        Assert.ThrowsAny(Of ArgumentException)(Sub() mediaManipulator.ExportPlaylists(New List(Of String)({"Mix"}), library.newFolder("playlists"), MediaManipulatorAPI.PlaylistSortTypes.Song, formats, "(", ""))
        ' ExportPlaylists does not create its output folder, unlike ExportSongs, so
        ' File.WriteAllLines throws here.
        Assert.Throws(Of DirectoryNotFoundException)(Sub() mediaManipulator.ExportPlaylists(New List(Of String)({"Mix"}), library.filePath("missing\"), MediaManipulatorAPI.PlaylistSortTypes.Song, formats, "", ""))
    End Sub
End Class
