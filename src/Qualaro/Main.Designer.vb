<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._lstBxStatus = New System.Windows.Forms.ListBox
        Me._lblStatus = New System.Windows.Forms.Label
        Me._folderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.mEmbedTabGoButton = New System.Windows.Forms.Button
        Me._lblEmbedCoverArtHeader = New System.Windows.Forms.Label
        Me._pnlEmbedCoverArt = New System.Windows.Forms.Panel
        Me._lblEmbedCoverArt = New System.Windows.Forms.Label
        Me._btnEmbedCoverArt = New System.Windows.Forms.Button
        Me._lblGlobalSettingsHeader = New System.Windows.Forms.Label
        Me._pnlGlobalSettings = New System.Windows.Forms.Panel
        Me._btnWorkingFolderBrowse = New System.Windows.Forms.Button
        Me._lblWorkingFolder = New System.Windows.Forms.Label
        Me._txtBxWorkingFolder = New System.Windows.Forms.TextBox
        Me._pnlExportPlaylists = New System.Windows.Forms.Panel
        Me._rdoBtnPlaylistSortAlbum = New System.Windows.Forms.RadioButton
        Me._rdoBtnPlaylistSortSong = New System.Windows.Forms.RadioButton
        Me._rdoBtnPlaylistSortArtist = New System.Windows.Forms.RadioButton
        Me._lblPlaylistSongSorting = New System.Windows.Forms.Label
        Me._lblPlaylistOutputFormats = New System.Windows.Forms.Label
        Me._chkLstBxPlaylistOutputFormats = New System.Windows.Forms.CheckedListBox
        Me._lblPlaylistsToExport = New System.Windows.Forms.Label
        Me._btnExportPlaylists = New System.Windows.Forms.Button
        Me._chkLstBxPlaylistsToExport = New System.Windows.Forms.CheckedListBox
        Me._btnPlaylistOutputFolderBrowse = New System.Windows.Forms.Button
        Me._txtBxPlaylistOutputFolder = New System.Windows.Forms.TextBox
        Me._lblPlaylistOutputFolder = New System.Windows.Forms.Label
        Me._lblExportPlaylists = New System.Windows.Forms.Label
        Me._lblExportPlaylistsHeader = New System.Windows.Forms.Label
        Me._pnlStatus = New System.Windows.Forms.Panel
        Me._lblPlaylistExportReplaceRegEx = New System.Windows.Forms.Label
        Me._txtBxPlaylistExportReplaceRegEx = New System.Windows.Forms.TextBox
        Me._lblPlaylistExportReplaceText = New System.Windows.Forms.Label
        Me._txtBxPlaylistExportReplaceText = New System.Windows.Forms.TextBox
        Me._lblExportSongsHeader = New System.Windows.Forms.Label
        Me._pnlExportSongs = New System.Windows.Forms.Panel
        Me._lblSongPlaylistsToExport = New System.Windows.Forms.Label
        Me._btnExportSongs = New System.Windows.Forms.Button
        Me._chkLstBxSongPlaylistsToExport = New System.Windows.Forms.CheckedListBox
        Me._btnSongOutputFolderBrowse = New System.Windows.Forms.Button
        Me._txtBxSongOutputFolder = New System.Windows.Forms.TextBox
        Me._lblSongOutputFolder = New System.Windows.Forms.Label
        Me._lblExportSongs = New System.Windows.Forms.Label
        Me._chkBxSongExportOverwrite = New System.Windows.Forms.CheckBox
        Me._rdoBtnSongOutputNameOption3 = New System.Windows.Forms.RadioButton
        Me._rdoBtnSongOutputNameOption2 = New System.Windows.Forms.RadioButton
        Me._rdoBtnSongOutputNameOption1 = New System.Windows.Forms.RadioButton
        Me._lblSongOutputFileNaming = New System.Windows.Forms.Label
        Me._pnlEmbedCoverArt.SuspendLayout()
        Me._pnlGlobalSettings.SuspendLayout()
        Me._pnlExportPlaylists.SuspendLayout()
        Me._pnlStatus.SuspendLayout()
        Me._pnlExportSongs.SuspendLayout()
        Me.SuspendLayout()
        '
        '_lstBxStatus
        '
        Me._lstBxStatus.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me._lstBxStatus.FormattingEnabled = True
        Me._lstBxStatus.Location = New System.Drawing.Point(5, 12)
        Me._lstBxStatus.Name = "_lstBxStatus"
        Me._lstBxStatus.Size = New System.Drawing.Size(686, 199)
        Me._lstBxStatus.TabIndex = 4
        '
        '_lblStatus
        '
        Me._lblStatus.AutoSize = True
        Me._lblStatus.Location = New System.Drawing.Point(8, 689)
        Me._lblStatus.Name = "_lblStatus"
        Me._lblStatus.Size = New System.Drawing.Size(37, 13)
        Me._lblStatus.TabIndex = 5
        Me._lblStatus.Text = "Status"
        '
        'mEmbedTabGoButton
        '
        Me.mEmbedTabGoButton.Location = New System.Drawing.Point(544, 186)
        Me.mEmbedTabGoButton.Name = "mEmbedTabGoButton"
        Me.mEmbedTabGoButton.Size = New System.Drawing.Size(75, 23)
        Me.mEmbedTabGoButton.TabIndex = 0
        Me.mEmbedTabGoButton.Text = "Go"
        Me.mEmbedTabGoButton.UseVisualStyleBackColor = True
        '
        '_lblEmbedCoverArtHeader
        '
        Me._lblEmbedCoverArtHeader.AutoSize = True
        Me._lblEmbedCoverArtHeader.Location = New System.Drawing.Point(7, 103)
        Me._lblEmbedCoverArtHeader.Name = "_lblEmbedCoverArtHeader"
        Me._lblEmbedCoverArtHeader.Size = New System.Drawing.Size(122, 13)
        Me._lblEmbedCoverArtHeader.TabIndex = 10
        Me._lblEmbedCoverArtHeader.Text = "Embed iTunes Cover Art"
        '
        '_pnlEmbedCoverArt
        '
        Me._pnlEmbedCoverArt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._pnlEmbedCoverArt.Controls.Add(Me._lblEmbedCoverArt)
        Me._pnlEmbedCoverArt.Controls.Add(Me._btnEmbedCoverArt)
        Me._pnlEmbedCoverArt.Location = New System.Drawing.Point(4, 111)
        Me._pnlEmbedCoverArt.Name = "_pnlEmbedCoverArt"
        Me._pnlEmbedCoverArt.Size = New System.Drawing.Size(696, 75)
        Me._pnlEmbedCoverArt.TabIndex = 9
        '
        '_lblEmbedCoverArt
        '
        Me._lblEmbedCoverArt.AutoSize = True
        Me._lblEmbedCoverArt.Location = New System.Drawing.Point(19, 31)
        Me._lblEmbedCoverArt.Name = "_lblEmbedCoverArt"
        Me._lblEmbedCoverArt.Size = New System.Drawing.Size(438, 13)
        Me._lblEmbedCoverArt.TabIndex = 1
        Me._lblEmbedCoverArt.Text = "Embed iTunes cover art into your MP3 files (may take a while).  All other files " & _
            "will be ignored."
        '
        '_btnEmbedCoverArt
        '
        Me._btnEmbedCoverArt.Enabled = False
        Me._btnEmbedCoverArt.Location = New System.Drawing.Point(576, 26)
        Me._btnEmbedCoverArt.Name = "_btnEmbedCoverArt"
        Me._btnEmbedCoverArt.Size = New System.Drawing.Size(75, 23)
        Me._btnEmbedCoverArt.TabIndex = 0
        Me._btnEmbedCoverArt.Text = "Embed"
        Me._btnEmbedCoverArt.UseVisualStyleBackColor = True
        '
        '_lblGlobalSettingsHeader
        '
        Me._lblGlobalSettingsHeader.AutoSize = True
        Me._lblGlobalSettingsHeader.Location = New System.Drawing.Point(7, 5)
        Me._lblGlobalSettingsHeader.Name = "_lblGlobalSettingsHeader"
        Me._lblGlobalSettingsHeader.Size = New System.Drawing.Size(78, 13)
        Me._lblGlobalSettingsHeader.TabIndex = 7
        Me._lblGlobalSettingsHeader.Text = "Global Settings"
        '
        '_pnlGlobalSettings
        '
        Me._pnlGlobalSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._pnlGlobalSettings.Controls.Add(Me._btnWorkingFolderBrowse)
        Me._pnlGlobalSettings.Controls.Add(Me._lblWorkingFolder)
        Me._pnlGlobalSettings.Controls.Add(Me._txtBxWorkingFolder)
        Me._pnlGlobalSettings.Location = New System.Drawing.Point(4, 12)
        Me._pnlGlobalSettings.Name = "_pnlGlobalSettings"
        Me._pnlGlobalSettings.Size = New System.Drawing.Size(696, 84)
        Me._pnlGlobalSettings.TabIndex = 8
        '
        '_btnWorkingFolderBrowse
        '
        Me._btnWorkingFolderBrowse.Enabled = False
        Me._btnWorkingFolderBrowse.Location = New System.Drawing.Point(410, 32)
        Me._btnWorkingFolderBrowse.Name = "_btnWorkingFolderBrowse"
        Me._btnWorkingFolderBrowse.Size = New System.Drawing.Size(75, 23)
        Me._btnWorkingFolderBrowse.TabIndex = 2
        Me._btnWorkingFolderBrowse.Text = "Browse..."
        Me._btnWorkingFolderBrowse.UseVisualStyleBackColor = True
        '
        '_lblWorkingFolder
        '
        Me._lblWorkingFolder.AutoSize = True
        Me._lblWorkingFolder.Location = New System.Drawing.Point(3, 18)
        Me._lblWorkingFolder.Name = "_lblWorkingFolder"
        Me._lblWorkingFolder.Size = New System.Drawing.Size(169, 13)
        Me._lblWorkingFolder.TabIndex = 1
        Me._lblWorkingFolder.Text = "Temporary working folder location:"
        '
        '_txtBxWorkingFolder
        '
        Me._txtBxWorkingFolder.Location = New System.Drawing.Point(6, 34)
        Me._txtBxWorkingFolder.Name = "_txtBxWorkingFolder"
        Me._txtBxWorkingFolder.Size = New System.Drawing.Size(398, 20)
        Me._txtBxWorkingFolder.TabIndex = 0
        '
        '_pnlExportPlaylists
        '
        Me._pnlExportPlaylists.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._pnlExportPlaylists.Controls.Add(Me._txtBxPlaylistExportReplaceText)
        Me._pnlExportPlaylists.Controls.Add(Me._lblPlaylistExportReplaceText)
        Me._pnlExportPlaylists.Controls.Add(Me._txtBxPlaylistExportReplaceRegEx)
        Me._pnlExportPlaylists.Controls.Add(Me._lblPlaylistExportReplaceRegEx)
        Me._pnlExportPlaylists.Controls.Add(Me._rdoBtnPlaylistSortAlbum)
        Me._pnlExportPlaylists.Controls.Add(Me._rdoBtnPlaylistSortSong)
        Me._pnlExportPlaylists.Controls.Add(Me._rdoBtnPlaylistSortArtist)
        Me._pnlExportPlaylists.Controls.Add(Me._lblPlaylistSongSorting)
        Me._pnlExportPlaylists.Controls.Add(Me._lblPlaylistOutputFormats)
        Me._pnlExportPlaylists.Controls.Add(Me._chkLstBxPlaylistOutputFormats)
        Me._pnlExportPlaylists.Controls.Add(Me._lblPlaylistsToExport)
        Me._pnlExportPlaylists.Controls.Add(Me._btnExportPlaylists)
        Me._pnlExportPlaylists.Controls.Add(Me._chkLstBxPlaylistsToExport)
        Me._pnlExportPlaylists.Controls.Add(Me._btnPlaylistOutputFolderBrowse)
        Me._pnlExportPlaylists.Controls.Add(Me._txtBxPlaylistOutputFolder)
        Me._pnlExportPlaylists.Controls.Add(Me._lblPlaylistOutputFolder)
        Me._pnlExportPlaylists.Controls.Add(Me._lblExportPlaylists)
        Me._pnlExportPlaylists.Location = New System.Drawing.Point(4, 201)
        Me._pnlExportPlaylists.Name = "_pnlExportPlaylists"
        Me._pnlExportPlaylists.Size = New System.Drawing.Size(696, 260)
        Me._pnlExportPlaylists.TabIndex = 11
        '
        '_rdoBtnPlaylistSortAlbum
        '
        Me._rdoBtnPlaylistSortAlbum.AutoSize = True
        Me._rdoBtnPlaylistSortAlbum.Location = New System.Drawing.Point(196, 176)
        Me._rdoBtnPlaylistSortAlbum.Name = "_rdoBtnPlaylistSortAlbum"
        Me._rdoBtnPlaylistSortAlbum.Size = New System.Drawing.Size(97, 17)
        Me._rdoBtnPlaylistSortAlbum.TabIndex = 14
        Me._rdoBtnPlaylistSortAlbum.TabStop = True
        Me._rdoBtnPlaylistSortAlbum.Text = "By album name"
        Me._rdoBtnPlaylistSortAlbum.UseVisualStyleBackColor = True
        '
        '_rdoBtnPlaylistSortSong
        '
        Me._rdoBtnPlaylistSortSong.AutoSize = True
        Me._rdoBtnPlaylistSortSong.Location = New System.Drawing.Point(196, 152)
        Me._rdoBtnPlaylistSortSong.Name = "_rdoBtnPlaylistSortSong"
        Me._rdoBtnPlaylistSortSong.Size = New System.Drawing.Size(92, 17)
        Me._rdoBtnPlaylistSortSong.TabIndex = 13
        Me._rdoBtnPlaylistSortSong.TabStop = True
        Me._rdoBtnPlaylistSortSong.Text = "By song name"
        Me._rdoBtnPlaylistSortSong.UseVisualStyleBackColor = True
        '
        '_rdoBtnPlaylistSortArtist
        '
        Me._rdoBtnPlaylistSortArtist.AutoSize = True
        Me._rdoBtnPlaylistSortArtist.Location = New System.Drawing.Point(196, 128)
        Me._rdoBtnPlaylistSortArtist.Name = "_rdoBtnPlaylistSortArtist"
        Me._rdoBtnPlaylistSortArtist.Size = New System.Drawing.Size(91, 17)
        Me._rdoBtnPlaylistSortArtist.TabIndex = 12
        Me._rdoBtnPlaylistSortArtist.TabStop = True
        Me._rdoBtnPlaylistSortArtist.Text = "By artist name"
        Me._rdoBtnPlaylistSortArtist.UseVisualStyleBackColor = True
        '
        '_lblPlaylistSongSorting
        '
        Me._lblPlaylistSongSorting.AutoSize = True
        Me._lblPlaylistSongSorting.Location = New System.Drawing.Point(193, 111)
        Me._lblPlaylistSongSorting.Name = "_lblPlaylistSongSorting"
        Me._lblPlaylistSongSorting.Size = New System.Drawing.Size(99, 13)
        Me._lblPlaylistSongSorting.TabIndex = 11
        Me._lblPlaylistSongSorting.Text = "Playlist song sorting"
        '
        '_lblPlaylistOutputFormats
        '
        Me._lblPlaylistOutputFormats.AutoSize = True
        Me._lblPlaylistOutputFormats.Location = New System.Drawing.Point(30, 111)
        Me._lblPlaylistOutputFormats.Name = "_lblPlaylistOutputFormats"
        Me._lblPlaylistOutputFormats.Size = New System.Drawing.Size(115, 13)
        Me._lblPlaylistOutputFormats.TabIndex = 10
        Me._lblPlaylistOutputFormats.Text = "Playlist output format(s)"
        '
        '_chkLstBxPlaylistOutputFormats
        '
        Me._chkLstBxPlaylistOutputFormats.Enabled = False
        Me._chkLstBxPlaylistOutputFormats.FormattingEnabled = True
        Me._chkLstBxPlaylistOutputFormats.Items.AddRange(New Object() {".m3u"})
        Me._chkLstBxPlaylistOutputFormats.Location = New System.Drawing.Point(33, 127)
        Me._chkLstBxPlaylistOutputFormats.Name = "_chkLstBxPlaylistOutputFormats"
        Me._chkLstBxPlaylistOutputFormats.Size = New System.Drawing.Size(139, 64)
        Me._chkLstBxPlaylistOutputFormats.TabIndex = 9
        '
        '_lblPlaylistsToExport
        '
        Me._lblPlaylistsToExport.AutoSize = True
        Me._lblPlaylistsToExport.Location = New System.Drawing.Point(362, 50)
        Me._lblPlaylistsToExport.Name = "_lblPlaylistsToExport"
        Me._lblPlaylistsToExport.Size = New System.Drawing.Size(88, 13)
        Me._lblPlaylistsToExport.TabIndex = 8
        Me._lblPlaylistsToExport.Text = "Playlists to export"
        '
        '_btnExportPlaylists
        '
        Me._btnExportPlaylists.Enabled = False
        Me._btnExportPlaylists.Location = New System.Drawing.Point(576, 67)
        Me._btnExportPlaylists.Name = "_btnExportPlaylists"
        Me._btnExportPlaylists.Size = New System.Drawing.Size(75, 23)
        Me._btnExportPlaylists.TabIndex = 7
        Me._btnExportPlaylists.Text = "Export"
        Me._btnExportPlaylists.UseVisualStyleBackColor = True
        '
        '_chkLstBxPlaylistsToExport
        '
        Me._chkLstBxPlaylistsToExport.FormattingEnabled = True
        Me._chkLstBxPlaylistsToExport.Location = New System.Drawing.Point(365, 67)
        Me._chkLstBxPlaylistsToExport.Name = "_chkLstBxPlaylistsToExport"
        Me._chkLstBxPlaylistsToExport.Size = New System.Drawing.Size(161, 124)
        Me._chkLstBxPlaylistsToExport.Sorted = True
        Me._chkLstBxPlaylistsToExport.TabIndex = 6
        '
        '_btnPlaylistOutputFolderBrowse
        '
        Me._btnPlaylistOutputFolderBrowse.Enabled = False
        Me._btnPlaylistOutputFolderBrowse.Location = New System.Drawing.Point(261, 65)
        Me._btnPlaylistOutputFolderBrowse.Name = "_btnPlaylistOutputFolderBrowse"
        Me._btnPlaylistOutputFolderBrowse.Size = New System.Drawing.Size(75, 23)
        Me._btnPlaylistOutputFolderBrowse.TabIndex = 5
        Me._btnPlaylistOutputFolderBrowse.Text = "Browse..."
        Me._btnPlaylistOutputFolderBrowse.UseVisualStyleBackColor = True
        '
        '_txtBxPlaylistOutputFolder
        '
        Me._txtBxPlaylistOutputFolder.Location = New System.Drawing.Point(33, 67)
        Me._txtBxPlaylistOutputFolder.Name = "_txtBxPlaylistOutputFolder"
        Me._txtBxPlaylistOutputFolder.Size = New System.Drawing.Size(222, 20)
        Me._txtBxPlaylistOutputFolder.TabIndex = 4
        '
        '_lblPlaylistOutputFolder
        '
        Me._lblPlaylistOutputFolder.AutoSize = True
        Me._lblPlaylistOutputFolder.Location = New System.Drawing.Point(30, 50)
        Me._lblPlaylistOutputFolder.Name = "_lblPlaylistOutputFolder"
        Me._lblPlaylistOutputFolder.Size = New System.Drawing.Size(104, 13)
        Me._lblPlaylistOutputFolder.TabIndex = 3
        Me._lblPlaylistOutputFolder.Text = "Playlist output folder:"
        '
        '_lblExportPlaylists
        '
        Me._lblExportPlaylists.AutoSize = True
        Me._lblExportPlaylists.Location = New System.Drawing.Point(19, 26)
        Me._lblExportPlaylists.Name = "_lblExportPlaylists"
        Me._lblExportPlaylists.Size = New System.Drawing.Size(184, 13)
        Me._lblExportPlaylists.TabIndex = 2
        Me._lblExportPlaylists.Text = "Export iTunes playlists to .m3u format."
        '
        '_lblExportPlaylistsHeader
        '
        Me._lblExportPlaylistsHeader.AutoSize = True
        Me._lblExportPlaylistsHeader.Location = New System.Drawing.Point(8, 194)
        Me._lblExportPlaylistsHeader.Name = "_lblExportPlaylistsHeader"
        Me._lblExportPlaylistsHeader.Size = New System.Drawing.Size(112, 13)
        Me._lblExportPlaylistsHeader.TabIndex = 11
        Me._lblExportPlaylistsHeader.Text = "Export iTunes Playlists"
        '
        '_pnlStatus
        '
        Me._pnlStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._pnlStatus.Controls.Add(Me._lstBxStatus)
        Me._pnlStatus.Location = New System.Drawing.Point(4, 696)
        Me._pnlStatus.Name = "_pnlStatus"
        Me._pnlStatus.Size = New System.Drawing.Size(696, 216)
        Me._pnlStatus.TabIndex = 12
        '
        '_lblPlaylistExportReplaceRegEx
        '
        Me._lblPlaylistExportReplaceRegEx.AutoSize = True
        Me._lblPlaylistExportReplaceRegEx.Location = New System.Drawing.Point(30, 211)
        Me._lblPlaylistExportReplaceRegEx.Name = "_lblPlaylistExportReplaceRegEx"
        Me._lblPlaylistExportReplaceRegEx.Size = New System.Drawing.Size(229, 13)
        Me._lblPlaylistExportReplaceRegEx.TabIndex = 15
        Me._lblPlaylistExportReplaceRegEx.Text = "Replace this text (regex) in each music file path"
        '
        '_txtBxPlaylistExportReplaceRegEx
        '
        Me._txtBxPlaylistExportReplaceRegEx.Location = New System.Drawing.Point(33, 227)
        Me._txtBxPlaylistExportReplaceRegEx.Name = "_txtBxPlaylistExportReplaceRegEx"
        Me._txtBxPlaylistExportReplaceRegEx.Size = New System.Drawing.Size(222, 20)
        Me._txtBxPlaylistExportReplaceRegEx.TabIndex = 16
        '
        '_lblPlaylistExportReplaceText
        '
        Me._lblPlaylistExportReplaceText.AutoSize = True
        Me._lblPlaylistExportReplaceText.Location = New System.Drawing.Point(301, 211)
        Me._lblPlaylistExportReplaceText.Name = "_lblPlaylistExportReplaceText"
        Me._lblPlaylistExportReplaceText.Size = New System.Drawing.Size(127, 13)
        Me._lblPlaylistExportReplaceText.TabIndex = 17
        Me._lblPlaylistExportReplaceText.Text = "with this text (just a string)"
        '
        '_txtBxPlaylistExportReplaceText
        '
        Me._txtBxPlaylistExportReplaceText.Location = New System.Drawing.Point(304, 227)
        Me._txtBxPlaylistExportReplaceText.Name = "_txtBxPlaylistExportReplaceText"
        Me._txtBxPlaylistExportReplaceText.Size = New System.Drawing.Size(222, 20)
        Me._txtBxPlaylistExportReplaceText.TabIndex = 18
        '
        '_lblExportSongsHeader
        '
        Me._lblExportSongsHeader.AutoSize = True
        Me._lblExportSongsHeader.Location = New System.Drawing.Point(8, 469)
        Me._lblExportSongsHeader.Name = "_lblExportSongsHeader"
        Me._lblExportSongsHeader.Size = New System.Drawing.Size(105, 13)
        Me._lblExportSongsHeader.TabIndex = 14
        Me._lblExportSongsHeader.Text = "Export iTunes Songs"
        '
        '_pnlExportSongs
        '
        Me._pnlExportSongs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._pnlExportSongs.Controls.Add(Me._rdoBtnSongOutputNameOption3)
        Me._pnlExportSongs.Controls.Add(Me._rdoBtnSongOutputNameOption2)
        Me._pnlExportSongs.Controls.Add(Me._rdoBtnSongOutputNameOption1)
        Me._pnlExportSongs.Controls.Add(Me._lblSongOutputFileNaming)
        Me._pnlExportSongs.Controls.Add(Me._chkBxSongExportOverwrite)
        Me._pnlExportSongs.Controls.Add(Me._lblSongPlaylistsToExport)
        Me._pnlExportSongs.Controls.Add(Me._btnExportSongs)
        Me._pnlExportSongs.Controls.Add(Me._chkLstBxSongPlaylistsToExport)
        Me._pnlExportSongs.Controls.Add(Me._btnSongOutputFolderBrowse)
        Me._pnlExportSongs.Controls.Add(Me._txtBxSongOutputFolder)
        Me._pnlExportSongs.Controls.Add(Me._lblSongOutputFolder)
        Me._pnlExportSongs.Controls.Add(Me._lblExportSongs)
        Me._pnlExportSongs.Location = New System.Drawing.Point(4, 476)
        Me._pnlExportSongs.Name = "_pnlExportSongs"
        Me._pnlExportSongs.Size = New System.Drawing.Size(696, 205)
        Me._pnlExportSongs.TabIndex = 13
        '
        '_lblSongPlaylistsToExport
        '
        Me._lblSongPlaylistsToExport.AutoSize = True
        Me._lblSongPlaylistsToExport.Location = New System.Drawing.Point(362, 50)
        Me._lblSongPlaylistsToExport.Name = "_lblSongPlaylistsToExport"
        Me._lblSongPlaylistsToExport.Size = New System.Drawing.Size(88, 13)
        Me._lblSongPlaylistsToExport.TabIndex = 8
        Me._lblSongPlaylistsToExport.Text = "Playlists to export"
        '
        '_btnExportSongs
        '
        Me._btnExportSongs.Enabled = False
        Me._btnExportSongs.Location = New System.Drawing.Point(576, 67)
        Me._btnExportSongs.Name = "_btnExportSongs"
        Me._btnExportSongs.Size = New System.Drawing.Size(75, 23)
        Me._btnExportSongs.TabIndex = 7
        Me._btnExportSongs.Text = "Export"
        Me._btnExportSongs.UseVisualStyleBackColor = True
        '
        '_chkLstBxSongPlaylistsToExport
        '
        Me._chkLstBxSongPlaylistsToExport.FormattingEnabled = True
        Me._chkLstBxSongPlaylistsToExport.Location = New System.Drawing.Point(365, 67)
        Me._chkLstBxSongPlaylistsToExport.Name = "_chkLstBxSongPlaylistsToExport"
        Me._chkLstBxSongPlaylistsToExport.Size = New System.Drawing.Size(161, 124)
        Me._chkLstBxSongPlaylistsToExport.Sorted = True
        Me._chkLstBxSongPlaylistsToExport.TabIndex = 6
        '
        '_btnSongOutputFolderBrowse
        '
        Me._btnSongOutputFolderBrowse.Enabled = False
        Me._btnSongOutputFolderBrowse.Location = New System.Drawing.Point(261, 65)
        Me._btnSongOutputFolderBrowse.Name = "_btnSongOutputFolderBrowse"
        Me._btnSongOutputFolderBrowse.Size = New System.Drawing.Size(75, 23)
        Me._btnSongOutputFolderBrowse.TabIndex = 5
        Me._btnSongOutputFolderBrowse.Text = "Browse..."
        Me._btnSongOutputFolderBrowse.UseVisualStyleBackColor = True
        '
        '_txtBxSongOutputFolder
        '
        Me._txtBxSongOutputFolder.Location = New System.Drawing.Point(33, 67)
        Me._txtBxSongOutputFolder.Name = "_txtBxSongOutputFolder"
        Me._txtBxSongOutputFolder.Size = New System.Drawing.Size(222, 20)
        Me._txtBxSongOutputFolder.TabIndex = 4
        '
        '_lblSongOutputFolder
        '
        Me._lblSongOutputFolder.AutoSize = True
        Me._lblSongOutputFolder.Location = New System.Drawing.Point(30, 50)
        Me._lblSongOutputFolder.Name = "_lblSongOutputFolder"
        Me._lblSongOutputFolder.Size = New System.Drawing.Size(97, 13)
        Me._lblSongOutputFolder.TabIndex = 3
        Me._lblSongOutputFolder.Text = "Song output folder:"
        '
        '_lblExportSongs
        '
        Me._lblExportSongs.AutoSize = True
        Me._lblExportSongs.Location = New System.Drawing.Point(19, 26)
        Me._lblExportSongs.Name = "_lblExportSongs"
        Me._lblExportSongs.Size = New System.Drawing.Size(419, 13)
        Me._lblExportSongs.TabIndex = 2
        Me._lblExportSongs.Text = "Export iTunes songs to folder location.  A new subfolder will be created for each" & _
            " playlist."
        '
        '_chkBxSongExportOverwrite
        '
        Me._chkBxSongExportOverwrite.AutoSize = True
        Me._chkBxSongExportOverwrite.Location = New System.Drawing.Point(33, 109)
        Me._chkBxSongExportOverwrite.Name = "_chkBxSongExportOverwrite"
        Me._chkBxSongExportOverwrite.Size = New System.Drawing.Size(125, 17)
        Me._chkBxSongExportOverwrite.TabIndex = 9
        Me._chkBxSongExportOverwrite.Text = "Overwrite exiting files"
        Me._chkBxSongExportOverwrite.UseVisualStyleBackColor = True
        '
        '_rdoBtnSongOutputNameOption3
        '
        Me._rdoBtnSongOutputNameOption3.AutoSize = True
        Me._rdoBtnSongOutputNameOption3.Location = New System.Drawing.Point(196, 174)
        Me._rdoBtnSongOutputNameOption3.Name = "_rdoBtnSongOutputNameOption3"
        Me._rdoBtnSongOutputNameOption3.Size = New System.Drawing.Size(151, 17)
        Me._rdoBtnSongOutputNameOption3.TabIndex = 18
        Me._rdoBtnSongOutputNameOption3.TabStop = True
        Me._rdoBtnSongOutputNameOption3.Text = "Artist - Album - Song Name"
        Me._rdoBtnSongOutputNameOption3.UseVisualStyleBackColor = True
        '
        '_rdoBtnSongOutputNameOption2
        '
        Me._rdoBtnSongOutputNameOption2.AutoSize = True
        Me._rdoBtnSongOutputNameOption2.Location = New System.Drawing.Point(196, 150)
        Me._rdoBtnSongOutputNameOption2.Name = "_rdoBtnSongOutputNameOption2"
        Me._rdoBtnSongOutputNameOption2.Size = New System.Drawing.Size(113, 17)
        Me._rdoBtnSongOutputNameOption2.TabIndex = 17
        Me._rdoBtnSongOutputNameOption2.TabStop = True
        Me._rdoBtnSongOutputNameOption2.Text = "Artist - Song Name"
        Me._rdoBtnSongOutputNameOption2.UseVisualStyleBackColor = True
        '
        '_rdoBtnSongOutputNameOption1
        '
        Me._rdoBtnSongOutputNameOption1.AutoSize = True
        Me._rdoBtnSongOutputNameOption1.Location = New System.Drawing.Point(196, 126)
        Me._rdoBtnSongOutputNameOption1.Name = "_rdoBtnSongOutputNameOption1"
        Me._rdoBtnSongOutputNameOption1.Size = New System.Drawing.Size(124, 17)
        Me._rdoBtnSongOutputNameOption1.TabIndex = 16
        Me._rdoBtnSongOutputNameOption1.TabStop = True
        Me._rdoBtnSongOutputNameOption1.Text = "Leave file name as-is"
        Me._rdoBtnSongOutputNameOption1.UseVisualStyleBackColor = True
        '
        '_lblSongOutputFileNaming
        '
        Me._lblSongOutputFileNaming.AutoSize = True
        Me._lblSongOutputFileNaming.Location = New System.Drawing.Point(193, 109)
        Me._lblSongOutputFileNaming.Name = "_lblSongOutputFileNaming"
        Me._lblSongOutputFileNaming.Size = New System.Drawing.Size(118, 13)
        Me._lblSongOutputFileNaming.TabIndex = 15
        Me._lblSongOutputFileNaming.Text = "Song output file naming"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 922)
        Me.Controls.Add(Me._lblExportSongsHeader)
        Me.Controls.Add(Me._pnlExportSongs)
        Me.Controls.Add(Me._lblStatus)
        Me.Controls.Add(Me._pnlStatus)
        Me.Controls.Add(Me._lblExportPlaylistsHeader)
        Me.Controls.Add(Me._pnlExportPlaylists)
        Me.Controls.Add(Me._lblEmbedCoverArtHeader)
        Me.Controls.Add(Me._pnlEmbedCoverArt)
        Me.Controls.Add(Me._lblGlobalSettingsHeader)
        Me.Controls.Add(Me._pnlGlobalSettings)
        Me.Name = "Main"
        Me.Text = "Media Manipulator"
        Me._pnlEmbedCoverArt.ResumeLayout(False)
        Me._pnlEmbedCoverArt.PerformLayout()
        Me._pnlGlobalSettings.ResumeLayout(False)
        Me._pnlGlobalSettings.PerformLayout()
        Me._pnlExportPlaylists.ResumeLayout(False)
        Me._pnlExportPlaylists.PerformLayout()
        Me._pnlStatus.ResumeLayout(False)
        Me._pnlExportSongs.ResumeLayout(False)
        Me._pnlExportSongs.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _lstBxStatus As System.Windows.Forms.ListBox
    Friend WithEvents _lblStatus As System.Windows.Forms.Label
    Friend WithEvents _folderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents mEmbedTabGoButton As System.Windows.Forms.Button
    Friend WithEvents _lblEmbedCoverArtHeader As System.Windows.Forms.Label
    Friend WithEvents _pnlEmbedCoverArt As System.Windows.Forms.Panel
    Friend WithEvents _btnEmbedCoverArt As System.Windows.Forms.Button
    Friend WithEvents _lblGlobalSettingsHeader As System.Windows.Forms.Label
    Friend WithEvents _pnlGlobalSettings As System.Windows.Forms.Panel
    Friend WithEvents _btnWorkingFolderBrowse As System.Windows.Forms.Button
    Friend WithEvents _lblWorkingFolder As System.Windows.Forms.Label
    Friend WithEvents _txtBxWorkingFolder As System.Windows.Forms.TextBox
    Friend WithEvents _lblEmbedCoverArt As System.Windows.Forms.Label
    Friend WithEvents _pnlExportPlaylists As System.Windows.Forms.Panel
    Friend WithEvents _btnPlaylistOutputFolderBrowse As System.Windows.Forms.Button
    Friend WithEvents _txtBxPlaylistOutputFolder As System.Windows.Forms.TextBox
    Friend WithEvents _lblPlaylistOutputFolder As System.Windows.Forms.Label
    Friend WithEvents _lblExportPlaylists As System.Windows.Forms.Label
    Friend WithEvents _lblExportPlaylistsHeader As System.Windows.Forms.Label
    Friend WithEvents _chkLstBxPlaylistOutputFormats As System.Windows.Forms.CheckedListBox
    Friend WithEvents _lblPlaylistsToExport As System.Windows.Forms.Label
    Friend WithEvents _btnExportPlaylists As System.Windows.Forms.Button
    Friend WithEvents _chkLstBxPlaylistsToExport As System.Windows.Forms.CheckedListBox
    Friend WithEvents _lblPlaylistOutputFormats As System.Windows.Forms.Label
    Friend WithEvents _pnlStatus As System.Windows.Forms.Panel
    Friend WithEvents _rdoBtnPlaylistSortSong As System.Windows.Forms.RadioButton
    Friend WithEvents _rdoBtnPlaylistSortArtist As System.Windows.Forms.RadioButton
    Friend WithEvents _lblPlaylistSongSorting As System.Windows.Forms.Label
    Friend WithEvents _rdoBtnPlaylistSortAlbum As System.Windows.Forms.RadioButton
    Friend WithEvents _txtBxPlaylistExportReplaceRegEx As System.Windows.Forms.TextBox
    Friend WithEvents _lblPlaylistExportReplaceRegEx As System.Windows.Forms.Label
    Friend WithEvents _txtBxPlaylistExportReplaceText As System.Windows.Forms.TextBox
    Friend WithEvents _lblPlaylistExportReplaceText As System.Windows.Forms.Label
    Friend WithEvents _lblExportSongsHeader As System.Windows.Forms.Label
    Friend WithEvents _pnlExportSongs As System.Windows.Forms.Panel
    Friend WithEvents _lblSongPlaylistsToExport As System.Windows.Forms.Label
    Friend WithEvents _btnExportSongs As System.Windows.Forms.Button
    Friend WithEvents _chkLstBxSongPlaylistsToExport As System.Windows.Forms.CheckedListBox
    Friend WithEvents _btnSongOutputFolderBrowse As System.Windows.Forms.Button
    Friend WithEvents _txtBxSongOutputFolder As System.Windows.Forms.TextBox
    Friend WithEvents _lblSongOutputFolder As System.Windows.Forms.Label
    Friend WithEvents _lblExportSongs As System.Windows.Forms.Label
    Friend WithEvents _chkBxSongExportOverwrite As System.Windows.Forms.CheckBox
    Friend WithEvents _rdoBtnSongOutputNameOption3 As System.Windows.Forms.RadioButton
    Friend WithEvents _rdoBtnSongOutputNameOption2 As System.Windows.Forms.RadioButton
    Friend WithEvents _rdoBtnSongOutputNameOption1 As System.Windows.Forms.RadioButton
    Friend WithEvents _lblSongOutputFileNaming As System.Windows.Forms.Label

End Class
