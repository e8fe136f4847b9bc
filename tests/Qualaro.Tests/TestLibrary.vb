Imports System.Text

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Writes a small iTunes library into a new folder and points the iTunes stand-in at it:
''' a.mp3 (Zebra Song, The Beatles, Help), b.mp3 (Apple, ABBA, Zoo) and c.mp3 (Mango, Cher,
''' Believe, a picture already in its tag), d.ogg and a missing e.mp3, each with artwork.
''' Playlists: Library (all) and Mix (a, b, c, e).
''' </summary>
Friend Class TestLibrary
    Friend ReadOnly strFolder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
    Friend ReadOnly artworkBytes As Byte() = {&H89, &H50, &H4E, &H47, 1, 2, 3}

    ' Each run saves its settings in a new folder, so it starts as a first launch does.
    Shared Sub New()
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")))
    End Sub

    Friend Sub New()
        Directory.CreateDirectory(Path.Combine(strFolder, "Album Artwork"))
        Dim frame(416) As Byte
        frame(0) = &HFF : frame(1) = &HFB : frame(2) = &H90
        Dim tracks As New StringBuilder
        Dim tracksInfo = {({"a.mp3", "Zebra Song", "The Beatles", "Help"}), ({"b.mp3", "Apple", "ABBA", "Zoo"}), ({"c.mp3", "Mango", "Cher", "Believe"}), ({"d.ogg", "Ogg", "Cher", "Believe"}), ({"e.mp3", "Gone", "Nobody", "Lost"})}
        For i As Integer = 0 To tracksInfo.Length - 1
            Dim info As String() = tracksInfo(i)
            If info(0) <> "e.mp3" Then
                Using stream As FileStream = File.Create(filePath(info(0)))
                    For frameCount As Integer = 1 To 10
                        stream.Write(frame, 0, frame.Length)
                    Next
                End Using
            End If
            File.WriteAllBytes(Path.Combine(strFolder, "Album Artwork", "ID" & i & ".png"), artworkBytes)
            tracks.AppendFormat("<key>{0}</key><dict><key>Track ID</key><integer>{0}</integer><key>Name</key><string>{1}</string><key>Artist</key><string>{2}</string><key>Album</key><string>{3}</string>" &
                "<key>Persistent ID</key><string>ID{0}</string><key>Track Type</key><string>File</string><key>Location</key><string>file://localhost{4}</string></dict>", i, info(1), info(2), info(3), New Uri(filePath(info(0))).AbsolutePath)
        Next
        Using mp3File As TagLib.File = TagLib.File.Create(filePath("c.mp3"))
            mp3File.Tag.Pictures = {New TagLib.Picture(New TagLib.ByteVector(New Byte() {1, 2}))}
            mp3File.Save()
        End Using

        File.WriteAllText(Path.Combine(strFolder, "iTunes Music Library.xml"),
            "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbLf &
            "<!DOCTYPE plist PUBLIC ""-//Apple Computer//DTD PLIST 1.0//EN"" ""http://www.apple.com/DTDs/PropertyList-1.0.dtd"">" & vbLf &
            "<plist version=""1.0""><dict><key>Tracks</key><dict>" & tracks.ToString() & "</dict><key>Playlists</key><array>" &
            "<dict><key>Name</key><string>Library</string><key>Master</key><true/><key>Playlist Items</key><array>" & items(0, 1, 2, 3, 4) & "</array></dict>" &
            "<dict><key>Name</key><string>Mix</string><key>Playlist Items</key><array>" & items(0, 1, 2, 4) & "</array></dict></array></dict></plist>")
        Environment.SetEnvironmentVariable("ITUNES_LIBRARY_XML", Path.Combine(strFolder, "iTunes Music Library.xml"))
    End Sub

    Friend Function filePath(ByVal strFileName As String) As String
        Return Path.Combine(strFolder, strFileName)
    End Function

    ' A new empty folder in the library's, ending with "\" as Main passes folders on.
    Friend Function newFolder(ByVal strName As String) As String
        Directory.CreateDirectory(filePath(strName))
        Return filePath(strName) & "\"
    End Function

    Private Shared Function items(ByVal ParamArray trackIds As Integer()) As String
        items = String.Empty
        For Each trackId As Integer In trackIds
            items &= "<dict><key>Track ID</key><integer>" & trackId & "</integer></dict>"
        Next
    End Function
End Class
