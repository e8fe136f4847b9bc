Imports QualaRo.MediaManipulatorAPI
Imports System.IO

''' <summary>
''' This is the main form. Each panel reads its last values from My.Settings at load, and writes
''' them back when its action runs.
''' </summary>
Public Class Main
    'Private objects
    Private WithEvents _mediaManipulator As MediaManipulatorAPI

    '----------------------------------------------------------------------------------
    '   Method Name: Main_Load()
    '    Parameters: sender As System.Object, e As System.EventArgs 
    '      Comments: Initialize the application.
    '----------------------------------------------------------------------------------
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The steps run in this order because the panel init methods call _mediaManipulator. Their
        ' buttons start disabled in the designer and are only enabled at the end of each init, so
        ' a failure here leaves every later feature disabled.
        Try
            'Update status
            addStatusMessage("Connecting to iTunes...")

            'Create a new instance of the MediaManipulatorAPI
            _mediaManipulator = New MediaManipulatorAPI()

            'Initialize the controls on the global settings panel
            initGlobalSettingsPanel()
            'Initialize the controls on the embed cover art panel
            initEmbedCoverArtPanel()

            'Update status
            addStatusMessage("Initializing playlist exporting...")
            'Initialize the controls on the export playlists panel
            initExportPlaylistsPanel()

            'Update status
            addStatusMessage("Initializing song exporting...")
            ' The iTunes playlist names are fetched again here instead of reusing the list from
            ' initExportPlaylistsPanel.
            initExportSongsPanel()

            'Update status
            addStatusMessage("Ready")
            ' The empty line separates the startup messages from later operations in the status
            ' list.
            addStatusMessage(String.Empty)
        Catch ex As Exception
            'Update status
            addStatusMessage("Error loading application")
            'Show error message
            MessageBox.Show("Error: " + ex.Message)
        End Try
    End Sub


#Region "Global Settings Panel Code"
    '----------------------------------------------------------------------------------
    '   Method Name: btnWorkingFolderBrowse_Click()
    '    Parameters: sender As System.Object, e As System.EventArgs 
    '      Comments: Click the browse working folder, save location for next app launch.
    '		      Also creates the working folder if one does not exist.
    '----------------------------------------------------------------------------------
    Private Sub btnWorkingFolderBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnWorkingFolderBrowse.Click
        ' The one dialog is shared by all three browse buttons. The current folder is preselected
        ' only when it exists, so a stale or typed path never becomes the starting point.
        If (_txtBxWorkingFolder.TextLength > 0) AndAlso (System.IO.Directory.Exists(_txtBxWorkingFolder.Text)) Then
            _folderBrowserDialog.SelectedPath = _txtBxWorkingFolder.Text
        End If
        ' Cancel leaves the text box, the setting and the folders as they were.
        If _folderBrowserDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        _txtBxWorkingFolder.Text = _folderBrowserDialog.SelectedPath
        'Save settings
        My.Settings.strWorkFolderPath = _txtBxWorkingFolder.Text
        'Creates the working folder if one does not exist
        createTempFolder(_txtBxWorkingFolder.Text)
    End Sub

#End Region


#Region "Embed Cover Art Panel Code"
    '----------------------------------------------------------------------------------
    '   Method Name: btnEmbedCoverArt_Click()
    '    Parameters: sender As System.Object, e As System.EventArgs 
    '      Comments: Clicking this button/link will embed cover art in iTunes music files
    '		      that do not already have cover art.
    '----------------------------------------------------------------------------------
    Private Sub btnEmbedCoverArt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnEmbedCoverArt.Click
        ' This starts at zero so the Finally block can read it even when EmbedArtwork throws. In
        ' that case no issue count is reported.
        Dim filesWithIssues As Integer = 0

        Try
            'Disable until done embedding
            _btnEmbedCoverArt.Enabled = False

            'Update status
            addStatusMessage("Embedding iTunes artwork...")

            'Save settings
            My.Settings.strWorkFolderPath = _txtBxWorkingFolder.Text
            ' The stored path always ends in "\" before it is saved and passed on, whether or not
            ' the user typed one.
            If Not My.Settings.strWorkFolderPath.EndsWith("\") Then
                My.Settings.strWorkFolderPath = My.Settings.strWorkFolderPath + "\"
            End If

            'Embed cover art
            filesWithIssues = _mediaManipulator.EmbedArtwork(My.Settings.strWorkFolderPath)

            'Update status
            addStatusMessage("Done embedding iTunes artwork")
        Catch ex As Exception
            'Update status
            addStatusMessage("Error embedding iTunes artwork")
            'Show error message
            MessageBox.Show("Error: " + ex.Message)
        Finally
            ' Only the count is shown here. The individual problem files were already listed
            ' through publishMessages while embedding ran.
            If filesWithIssues > 0 Then
                addStatusMessage(filesWithIssues & " file(s) had issues.  Please scroll up to view them.")
            End If
            'Re-enable
            _btnEmbedCoverArt.Enabled = True
        End Try
    End Sub

    '----------------------------------------------------------------------------------
    '   Method Name: publishMessages()
    '    Parameters: messages As List(Of String) 
    '      Comments: Receives event for writing back messages.
    '----------------------------------------------------------------------------------
    Private Sub publishMessages(ByVal messages As List(Of String)) Handles _mediaManipulator.OnPlaylistExporting, _mediaManipulator.OnArtworkEmbedding
        ' This handles both the playlist export and artwork embedding events. Each message becomes
        ' one status line, in the order received.
        For Each message As String In messages
            addStatusMessage(message)
        Next
    End Sub

#End Region

#Region "Export Playlists Panel Code"
    '----------------------------------------------------------------------------------
    '   Method Name: btnPlaylistOutputFolderBrowse_Click()
    '    Parameters: sender As System.Object, e As System.EventArgs 
    '      Comments: Clicking this button/link will launch a folder browser dialog and
    '		      prompt the user for the playlist output location
    '----------------------------------------------------------------------------------
    Private Sub btnPlaylistOutputFolderBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnPlaylistOutputFolderBrowse.Click
        If (_txtBxPlaylistOutputFolder.TextLength > 0) AndAlso (System.IO.Directory.Exists(_txtBxPlaylistOutputFolder.Text)) Then
            _folderBrowserDialog.SelectedPath = _txtBxPlaylistOutputFolder.Text
        End If
        ' As with the working folder, Cancel leaves the text box and the setting as they were.
        If _folderBrowserDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        _txtBxPlaylistOutputFolder.Text = _folderBrowserDialog.SelectedPath
        'Save settings
        My.Settings.strPlaylistOutputFolderPath = _txtBxPlaylistOutputFolder.Text
    End Sub

    '----------------------------------------------------------------------------------
    '   Method Name: btnSongOutputFolderBrowse_Click()
    '    Parameters: sender As System.Object, e As System.EventArgs 
    '      Comments: Clicking this button/link will launch a folder browser dialog and
    '		      prompt the user for the song output location
    '----------------------------------------------------------------------------------
    Private Sub btnSongOutputFolderBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnSongOutputFolderBrowse.Click
        If (_txtBxSongOutputFolder.TextLength > 0) AndAlso (System.IO.Directory.Exists(_txtBxSongOutputFolder.Text)) Then
            _folderBrowserDialog.SelectedPath = _txtBxSongOutputFolder.Text
        End If
        ' As with the working folder, Cancel leaves the text box and the setting as they were.
        If _folderBrowserDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        _txtBxSongOutputFolder.Text = _folderBrowserDialog.SelectedPath
        'Save settings
        My.Settings.strSongOutputFolderPath = _txtBxSongOutputFolder.Text
    End Sub

    '----------------------------------------------------------------------------------
    '   Method Name: btnExportPlaylists_Click()
    '    Parameters: sender As System.Object, e As System.EventArgs 
    '      Comments: Clicking this button/link will export the playlists to the specified
    '		      playlist output directory
    '----------------------------------------------------------------------------------
    Private Sub btnExportPlaylists_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnExportPlaylists.Click
        Try
            'Disable until done exporting
            _btnExportPlaylists.Enabled = False

            'Update status
            addStatusMessage("Exporting iTunes playlists...")

            'Save settings
            My.Settings.strPlaylistOutputFolderPath = _txtBxPlaylistOutputFolder.Text
            ' The playlist output path always ends in "\" before it is stored and passed to
            ' ExportPlaylists.
            If Not My.Settings.strPlaylistOutputFolderPath.EndsWith("\") Then
                My.Settings.strPlaylistOutputFolderPath = My.Settings.strPlaylistOutputFolderPath + "\"
            End If

            'Add all of the selected playlist names into a list
            Dim playlistsToExport As New List(Of String)
            ' The saved selection is replaced, not merged, and it is stored before the export
            ' runs. A failed export still remembers the checked playlists for the next launch.
            My.Settings.selectedPlaylistNames.Clear()
            For Each playlist As String In _chkLstBxPlaylistsToExport.CheckedItems
                My.Settings.selectedPlaylistNames.Add(playlist)
                playlistsToExport.Add(playlist)
            Next

            'Add all of the selected playlist formats into a list
            Dim playlistOutputFormats As New List(Of PlaylistFileFormats)
            My.Settings.selectedPlaylistFormats.Clear()
            ' The checked index is added as the PlaylistFileFormats value itself, so the item
            ' order in the format list must match the enum's numbering. The setting keeps the same
            ' index as a string.
            For Each playlistFormatIndex As Integer In _chkLstBxPlaylistOutputFormats.CheckedIndices
                My.Settings.selectedPlaylistFormats.Add(playlistFormatIndex.ToString())
                playlistOutputFormats.Add(playlistFormatIndex)
            Next

            'Get the playlist sort type
            Select Case True
                ' Select Case True takes the first checked option. Artist is the fallback when
                ' neither Song nor Album is checked, which matches how initExportPlaylistsPanel
                ' restores it.
                Case _rdoBtnPlaylistSortSong.Checked
                    My.Settings.playlistSortType = PlaylistSortTypes.Song
                Case _rdoBtnPlaylistSortAlbum.Checked
                    My.Settings.playlistSortType = PlaylistSortTypes.Album
                Case Else
                    My.Settings.playlistSortType = PlaylistSortTypes.Artist
            End Select

            'Save the export values
            My.Settings.strExportPlaylistRegEx = _txtBxPlaylistExportReplaceRegEx.Text
            ' The regex and replacement are saved before the export call, so they persist even if
            ' the export throws.
            My.Settings.strExportPlaylistReplaceText = _txtBxPlaylistExportReplaceText.Text

            'Export the playlists
            _mediaManipulator.ExportPlaylists(playlistsToExport, My.Settings.strPlaylistOutputFolderPath, My.Settings.playlistSortType, playlistOutputFormats, My.Settings.strExportPlaylistRegEx, My.Settings.strExportPlaylistReplaceText)

            'Update status
            addStatusMessage("Done exporting iTunes playlists")
        Catch ex As Exception
            'Update status
            addStatusMessage("Error exporting playlists")
            'Show error message
            MessageBox.Show("Error: " + ex.Message)
        Finally
            'Re-enable
            _btnExportPlaylists.Enabled = True
        End Try
    End Sub

#End Region

#Region "Export Songs Panel Code"
    '----------------------------------------------------------------------------------
    '   Method Name: btnExportSongs_Click()
    '    Parameters: sender As System.Object, e As System.EventArgs 
    '      Comments: Clicking this button/link will export the songs to the specified
    '		      song output directory
    '----------------------------------------------------------------------------------
    Private Sub btnExportSongs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _btnExportSongs.Click
        Try
            'Disable until done exporting
            _btnExportSongs.Enabled = False

            'Update status
            addStatusMessage("Exporting iTunes songs...")

            'Save settings
            My.Settings.strSongOutputFolderPath = _txtBxSongOutputFolder.Text
            ' The song output path always ends in "\" before it is stored and passed to
            ' ExportSongs.
            If Not My.Settings.strSongOutputFolderPath.EndsWith("\") Then
                My.Settings.strSongOutputFolderPath = My.Settings.strSongOutputFolderPath + "\"
            End If

            'Add all of the selected playlist names into a list
            Dim playlistsToExport As New List(Of String)
            My.Settings.selectedSongPlaylistNames.Clear()
            For Each playlist As String In _chkLstBxSongPlaylistsToExport.CheckedItems
                My.Settings.selectedSongPlaylistNames.Add(playlist)
                playlistsToExport.Add(playlist)
            Next

            'Add the overwrite option
            My.Settings.boolOverwriteSongs = _chkBxSongExportOverwrite.Checked

            'Get the song naming type
            Select Case True
                ' FileNameAsIs is the fallback when neither option 2 nor option 3 is checked. This
                ' mirrors the restore in initExportSongsPanel.
                Case _rdoBtnSongOutputNameOption2.Checked
                    My.Settings.songNamingFormat = SongNamingFormats.ArtistSong
                Case _rdoBtnSongOutputNameOption3.Checked
                    My.Settings.songNamingFormat = SongNamingFormats.ArtistAlbumSong
                Case Else
                    My.Settings.songNamingFormat = SongNamingFormats.FileNameAsIs
            End Select

            'Export the songs
            _mediaManipulator.ExportSongs(playlistsToExport, My.Settings.strSongOutputFolderPath, My.Settings.boolOverwriteSongs, My.Settings.songNamingFormat)

            'Update status
            addStatusMessage("Done exporting iTunes songs")
        Catch ex As Exception
            'Update status
            addStatusMessage("Error exporting songs")
            'Show error message
            MessageBox.Show("Error: " + ex.Message)
        Finally
            'Re-enable
            _btnExportSongs.Enabled = True
        End Try
    End Sub

#End Region

#Region "Private Methods"
    '----------------------------------------------------------------------------------
    '   Method Name: initGlobalSettingsPanel()
    '    Parameters: none
    '      Comments: Initialize the controls on the global settings panel
    '----------------------------------------------------------------------------------
    Private Sub initGlobalSettingsPanel()
        'Working Folder
        _txtBxWorkingFolder.Text = My.Settings.strWorkFolderPath
        _btnWorkingFolderBrowse.Enabled = True
    End Sub

    '----------------------------------------------------------------------------------
    '   Method Name: initEmbedCoverArtPanel()
    '    Parameters: none
    '      Comments: Initialize the controls on the embed cover art panel
    '----------------------------------------------------------------------------------
    Private Sub initEmbedCoverArtPanel()
        _btnEmbedCoverArt.Enabled = True
    End Sub

    '----------------------------------------------------------------------------------
    '   Method Name: initExportPlaylistsPanel()
    '    Parameters: none
    '      Comments: Initialize the controls on the export playlists panel
    '----------------------------------------------------------------------------------
    Private Sub initExportPlaylistsPanel()
        'Load last saved playlist output directory
        _txtBxPlaylistOutputFolder.Text = My.Settings.strPlaylistOutputFolderPath

        'Check the output playlist formats last used
        Dim playlistOutputFormat As String
        ' Each saved entry must parse as an integer and be a valid index into the format list,
        ' where only index 0 exists. Otherwise the exception ends Main_Load, and the panels
        ' initialized after this stay disabled.
        For Each playlistOutputFormat In My.Settings.selectedPlaylistFormats
            _chkLstBxPlaylistOutputFormats.SetItemChecked(CInt(playlistOutputFormat), True)
        Next

        'Check which playlist sort radio option was last used
        Select Case My.Settings.playlistSortType
            ' A stored value that matches neither Song nor Album selects Artist, so some radio
            ' button is always checked.
            Case PlaylistSortTypes.Song
                _rdoBtnPlaylistSortSong.Checked = True
            Case PlaylistSortTypes.Album
                _rdoBtnPlaylistSortAlbum.Checked = True
            Case Else
                _rdoBtnPlaylistSortArtist.Checked = True
        End Select

        'Get a list of iTunes playlist names
        Dim playlistNames As List(Of String) = _mediaManipulator.GetPlaylistNames()

        'Add items to checked listbox on main form
        For Each playlistName As String In playlistNames
            ' A saved name that no longer exists in iTunes is simply not shown. It stays in the
            ' setting until the next export clears the list.
            If My.Settings.selectedPlaylistNames.Contains(playlistName) Then
                _chkLstBxPlaylistsToExport.Items.Add(playlistName, True)
            Else
                _chkLstBxPlaylistsToExport.Items.Add(playlistName, False)
            End If
        Next

        'Re-load replace text values
        _txtBxPlaylistExportReplaceRegEx.Text = My.Settings.strExportPlaylistRegEx
        _txtBxPlaylistExportReplaceText.Text = My.Settings.strExportPlaylistReplaceText

        'Enable all of the export controls
        _btnPlaylistOutputFolderBrowse.Enabled = True
        _btnExportPlaylists.Enabled = True
    End Sub

    '----------------------------------------------------------------------------------
    '   Method Name: initExportSongsPanel()
    '    Parameters: none
    '      Comments: Initialize the controls on the export song panel
    '----------------------------------------------------------------------------------
    Private Sub initExportSongsPanel()
        'Load last saved song output directory
        _txtBxSongOutputFolder.Text = My.Settings.strSongOutputFolderPath

        'Get a list of iTunes playlist names
        Dim playlistNames As List(Of String) = _mediaManipulator.GetPlaylistNames()

        'Add items to checked listbox on main form
        For Each playlistName As String In playlistNames
            ' The song export keeps its own saved selection, separate from the playlist export's
            ' list.
            If My.Settings.selectedSongPlaylistNames.Contains(playlistName) Then
                _chkLstBxSongPlaylistsToExport.Items.Add(playlistName, True)
            Else
                _chkLstBxSongPlaylistsToExport.Items.Add(playlistName, False)
            End If
        Next

        'Get the overwrite setting
        _chkBxSongExportOverwrite.Checked = My.Settings.boolOverwriteSongs

        'Check the song naming setting
        Select Case My.Settings.songNamingFormat
            ' Any stored value other than ArtistSong or ArtistAlbumSong restores option 1, so one
            ' naming option is always checked.
            Case SongNamingFormats.ArtistSong
                _rdoBtnSongOutputNameOption2.Checked = True
            Case SongNamingFormats.ArtistAlbumSong
                _rdoBtnSongOutputNameOption3.Checked = True
            Case Else
                _rdoBtnSongOutputNameOption1.Checked = True
        End Select

        'Enable all of the export controls
        _btnSongOutputFolderBrowse.Enabled = True
        _btnExportSongs.Enabled = True
    End Sub

    '----------------------------------------------------------------------------------
    '   Method Name: createTempFolder()
    '    Parameters: strFolderPath - the folder path to create
    '      Comments: Creates a folder if not exists
    '----------------------------------------------------------------------------------
    Private Sub createTempFolder(ByVal strFolderPath As String)

        'Creates the working folder if one does not exist
        If Not String.IsNullOrEmpty(strFolderPath) AndAlso Not System.IO.Directory.Exists(strFolderPath) Then
            ' This only runs for a non-empty path that does not exist yet. CreateDirectory also
            ' creates any missing parent folders.
            System.IO.Directory.CreateDirectory(strFolderPath)
        End If
    End Sub

    '----------------------------------------------------------------------------------
    '   Method Name: addStatusMessage()
    '    Parameters: strStatusMessage - the status message to add
    '      Comments: Adds a status message to the status list
    '----------------------------------------------------------------------------------
    Private Sub addStatusMessage(ByVal strStatusMessage As String)
        ' Work runs inside the click handlers on the UI thread, so each new line is selected to
        ' scroll it into view, and Refresh paints it at once instead of after the whole operation
        ' ends.
        _lstBxStatus.Items.Add(strStatusMessage)
        _lstBxStatus.SelectedIndex = _lstBxStatus.Items.Count() - 1
        _lstBxStatus.Refresh()
    End Sub
#End Region

End Class
