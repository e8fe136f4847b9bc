Imports System.Text.RegularExpressions

''' <summary>
''' Each job through the window, as the program joins it: Main shown, its controls set and its
''' buttons pressed.
''' </summary>
Public Class MainTests
    <Fact>
    Public Sub LaunchListsPlaylistsAndSaysReady()
        Dim library As New TestLibrary
        Using form As New Main
            form.Show()
            Assert.Equal({"Library", "Mix"}, form._chkLstBxPlaylistsToExport.Items.Cast(Of String)())
            Assert.Equal({"Library", "Mix"}, form._chkLstBxSongPlaylistsToExport.Items.Cast(Of String)())
            Assert.Equal({"Connecting to iTunes...", "Initializing playlist exporting...", "Initializing song exporting...", "Ready", ""}, form._lstBxStatus.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub BrowseCancelKeepsEachFolder()
        Dim library As New TestLibrary
        Using form As New Main
            form.Show()
            ' The shared dialog still holds the path that another browse button took.
            form._folderBrowserDialog.SelectedPath = library.newFolder("songs")
            form._txtBxWorkingFolder.Text = library.filePath("work")
            form._txtBxPlaylistOutputFolder.Text = ""
            form._txtBxSongOutputFolder.Text = ""
            Dim strSavedFolders As String() = {My.Settings.strWorkFolderPath, My.Settings.strPlaylistOutputFolderPath, My.Settings.strSongOutputFolderPath}
            ' While a browse dialog is open, each tick closes every open form except Main, so each
            ' of the three PerformClick calls returns as it would after a cancel.
            Using cancel As New System.Windows.Forms.Timer With {.Interval = 200, .Enabled = True}
                AddHandler cancel.Tick, Sub() System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().Where(Function(openForm) openForm IsNot form).ToList().ForEach(Sub(openForm) openForm.Close())
                form._btnWorkingFolderBrowse.PerformClick()
                form._btnPlaylistOutputFolderBrowse.PerformClick()
                form._btnSongOutputFolderBrowse.PerformClick()
            End Using
            ' Cancelling leaves each box as it was: the dialog's songs path reaches none of them,
            ' and the two empty boxes stay empty.
            Assert.Equal({library.filePath("work"), "", ""}, {form._txtBxWorkingFolder.Text, form._txtBxPlaylistOutputFolder.Text, form._txtBxSongOutputFolder.Text})
            ' A cancelled browse also writes none of the three folder paths into the settings.
            Assert.Equal(strSavedFolders, {My.Settings.strWorkFolderPath, My.Settings.strPlaylistOutputFolderPath, My.Settings.strSongOutputFolderPath})
        End Using
        ' The work folder was only named, never created, and neither the cancelled browse nor
        ' disposing Main made it.
        Assert.False(Directory.Exists(library.filePath("work")))
    End Sub

    <Fact>
    Public Sub CheckedPlaylistsAreRememberedAfterExport()
        Dim library As New TestLibrary
        Using form As New Main
            form.Show()
            form._txtBxPlaylistOutputFolder.Text = library.newFolder("playlists")
            form._txtBxSongOutputFolder.Text = library.newFolder("songs")
            ' Index 0 is Library and index 1 is Mix; the two lists get opposite checks, so a
            ' mix-up between them would show after the reload.
            form._chkLstBxPlaylistsToExport.SetItemChecked(0, False)
            form._chkLstBxPlaylistsToExport.SetItemChecked(1, True)
            form._chkLstBxSongPlaylistsToExport.SetItemChecked(0, True)
            form._chkLstBxSongPlaylistsToExport.SetItemChecked(1, False)
            form._btnExportPlaylists.PerformClick()
            form._btnExportSongs.PerformClick()
        End Using
        ' Save then Reload makes the second Main read the checks from the stored settings rather
        ' than from memory; the SettingsSaving handler in MySettings reassigns the collection
        ' settings so they are stored whole.
        My.Settings.Save()
        My.Settings.Reload()
        Using form As New Main
            form.Show()
            Assert.Equal({"Mix"}, form._chkLstBxPlaylistsToExport.CheckedItems.Cast(Of String)())
            Assert.Equal({"Library"}, form._chkLstBxSongPlaylistsToExport.CheckedItems.Cast(Of String)())
            Assert.True(form._chkLstBxPlaylistOutputFormats.GetItemChecked(0))
        End Using
    End Sub

    <Fact>
    Public Sub ExportPlaylistsWritesSortedPathsWithReplacement()
        Dim library As New TestLibrary
        Using form As New Main
            form.Show()
            form._txtBxPlaylistOutputFolder.Text = library.newFolder("playlists")
            form._chkLstBxPlaylistsToExport.SetItemChecked(1, True)
            ' Artist sort keys drop a leading article and are lower case, as RuleTests shows:
            ' abba, beatles, cher, which puts b.mp3, a.mp3, c.mp3 in that order.
            form._rdoBtnPlaylistSortArtist.Checked = True
            ' The pattern matches the library folder and the separator after it at the start of
            ' each path, so each line becomes M:\ followed by the bare file name.
            form._txtBxPlaylistExportReplaceRegEx.Text = "^" & Regex.Escape(library.strFolder) & "/"
            form._txtBxPlaylistExportReplaceText.Text = "M:\"
            form._btnExportPlaylists.PerformClick()
            Assert.Contains("Exported 3 song(s) of Mix to " & library.filePath("playlists\Mix.m3u"), form._lstBxStatus.Items.Cast(Of String)())
        End Using
        Assert.Equal({"M:\b.mp3", "M:\a.mp3", "M:\c.mp3"}, File.ReadAllLines(library.filePath("playlists/Mix.m3u")))
    End Sub

    <Fact>
    Public Sub ExportSongsNamesFilesAndKeepsExistingOnes()
        Dim library As New TestLibrary
        Dim strSongFolder As String = library.newFolder("songs")
        ' ExportSongs copies into a subfolder named after the playlist, so this file sits exactly
        ' where b.mp3 lands under the Artist - Album - Song naming.
        Directory.CreateDirectory(library.filePath("songs/Mix"))
        File.WriteAllText(library.filePath("songs/Mix/ABBA - Zoo - Apple.mp3"), "kept")
        Using form As New Main
            form.Show()
            form._txtBxSongOutputFolder.Text = strSongFolder
            form._chkLstBxSongPlaylistsToExport.SetItemChecked(1, True)
            form._chkBxSongExportOverwrite.Checked = False
            form._rdoBtnSongOutputNameOption3.Checked = True
            form._btnExportSongs.PerformClick()
        End Using
        ' Names follow Artist - Album - Song plus the source file's extension; e.mp3 has no file,
        ' so Mix yields only three.
        Assert.Equal({"ABBA - Zoo - Apple.mp3", "Cher - Believe - Mango.mp3", "The Beatles - Help - Zebra Song.mp3"},
                     Directory.GetFiles(library.filePath("songs/Mix")).Select(Function(strFile) Path.GetFileName(strFile)).OrderBy(Function(strName) strName))
        ' With overwrite off, ExportSongs skips any name that already exists, so the planted text
        ' survives.
        Assert.Equal("kept", File.ReadAllText(library.filePath("songs/Mix/ABBA - Zoo - Apple.mp3")))
    End Sub

    <Fact>
    Public Sub EmbedCoverArtFillsMissingPicturesAndCountsMissingFiles()
        Dim library As New TestLibrary
        ' Read first so the end can show that c.mp3, whose tag already has a picture, and d.ogg,
        ' which is not an .mp3, were left untouched byte for byte.
        Dim pictureFileBytes As Byte() = File.ReadAllBytes(library.filePath("c.mp3"))
        Dim oggFileBytes As Byte() = File.ReadAllBytes(library.filePath("d.ogg"))
        Using form As New Main
            form.Show()
            form._txtBxWorkingFolder.Text = library.newFolder("work")
            form._btnEmbedCoverArt.PerformClick()
            Dim messages As List(Of String) = form._lstBxStatus.Items.Cast(Of String)().ToList()
            Assert.Equal("1 file(s) had issues.  Please scroll up to view them.", messages.Last())
            ' e.mp3 has no file, so its Location is empty; EmbedArtwork throws for it, counts it
            ' as the one failure and reports it as artist - song with no path in brackets.
            Assert.StartsWith("Nobody - Gone", messages(messages.Count - 3))
        End Using
        For Each strFileName As String In {"a.mp3", "b.mp3"}
            Using mp3File As TagLib.File = TagLib.File.Create(library.filePath(strFileName))
                ' a and b each get their own Album Artwork PNG, which TestLibrary wrote with the
                ' same bytes for every track.
                Assert.Equal(library.artworkBytes, mp3File.Tag.Pictures.Single().Data.Data)
            End Using
        Next
        Assert.Equal(pictureFileBytes, File.ReadAllBytes(library.filePath("c.mp3")))
        Assert.Equal(oggFileBytes, File.ReadAllBytes(library.filePath("d.ogg")))
        ' EmbedArtwork deletes each saved artwork file right after loading it into a picture, so
        ' the work folder ends empty.
        Assert.Empty(Directory.GetFiles(library.filePath("work")))
    End Sub
End Class
