' Holds one media track's name, artist and album as normalized sort keys, along with its file
' path, and offers three shared Comparison delegates for sorting track lists. The constructor
' lowercases each text field and strips leading "a ", "the " and non-alphanumeric characters, so
' all comparers order by these cleaned keys and the properties return them instead of the text
' passed in.
Option Explicit On

Friend Class Track
    Private _strName As String = String.Empty
    Private _strArtist As String = String.Empty
    Private _strAlbum As String = String.Empty
    Private _strFilePath As String = String.Empty

    ''' <summary>
    ''' Orders by artist, then album, then name, so tracks by one artist group by album.
    ''' </summary>
    Friend Shared compareByArtist As Comparison(Of Track) = AddressOf compareArtists
    Friend Shared compareByName As Comparison(Of Track) = AddressOf compareNames
    ''' <summary>
    ''' Orders by album, with ties broken by name.
    ''' </summary>
    Friend Shared compareByAlbum As Comparison(Of Track) = AddressOf compareAlbums

    Friend Sub New(ByVal strName As String, ByVal strArtist As String, ByVal strAlbum As String, ByVal strFilePath As String)
        _strName = cleanStringForSorting(strName)
        _strArtist = cleanStringForSorting(strArtist)
        _strAlbum = cleanStringForSorting(strAlbum)
        ' The path is stored unchanged because it is never used as a sort key.
        _strFilePath = strFilePath
    End Sub

    Friend ReadOnly Property strName() As String
        Get
            Return _strName
        End Get
    End Property
    Friend ReadOnly Property strArtist() As String
        Get
            Return _strArtist
        End Get
    End Property

    Friend ReadOnly Property strAlbum() As String
        Get
            Return _strAlbum
        End Get
    End Property
    Friend ReadOnly Property strFilePath() As String
        Get
            Return _strFilePath
        End Get
    End Property
#Region "Private Methods"
    Private Shared Function compareArtists(ByVal track1 As Track, ByVal track2 As Track) As Integer
        compareArtists = track1.strArtist.CompareTo(track2.strArtist)
        If compareArtists = 0 Then compareArtists = track1.strAlbum.CompareTo(track2.strAlbum)
        If compareArtists = 0 Then compareArtists = track1.strName.CompareTo(track2.strName)
    End Function
    Private Shared Function compareNames(ByVal track1 As Track, ByVal track2 As Track) As Integer
        compareNames = track1.strName.CompareTo(track2.strName)
    End Function
    Private Shared Function compareAlbums(ByVal track1 As Track, ByVal track2 As Track) As Integer
        compareAlbums = track1.strAlbum.CompareTo(track2.strAlbum)
        If compareAlbums = 0 Then compareAlbums = track1.strName.CompareTo(track2.strName)
    End Function
    ''' <summary>
    ''' Inputs must be non-null because ToLower is called first. Each recursive call strips one
    ''' prefix until the string starts with a letter or digit or is empty. For example, "  The Who"
    ''' loses both spaces and then "the ", giving "who". Input made only of punctuation reduces to
    ''' "".
    ''' </summary>
    Private Function cleanStringForSorting(ByVal strInput As String) As String
        cleanStringForSorting = strInput.ToLower
        Select Case True
            Case cleanStringForSorting.Length = 0
                Exit Function
            Case cleanStringForSorting.StartsWith("a ")
                cleanStringForSorting = cleanStringForSorting(cleanStringForSorting.Substring(2))
            Case cleanStringForSorting.StartsWith("the ")
                cleanStringForSorting = cleanStringForSorting(cleanStringForSorting.Substring(4))
            Case isAlphaNumeric(CChar(cleanStringForSorting.Substring(0, 1)))
                Exit Function
            Case Else
                cleanStringForSorting = cleanStringForSorting(cleanStringForSorting.Substring(1))
        End Select
    End Function
    ''' <summary>
    ''' Accepts only ASCII A–Z, a–z and 0–9, so accented letters count as leading junk and are
    ''' stripped.
    ''' </summary>
    Private Function isAlphaNumeric(ByVal charInput As Char) As Boolean
        isAlphaNumeric = False
        Select Case Asc(charInput)
            Case 65 To 90, 97 To 122, 48 To 57
                Return True
        End Select
    End Function
#End Region
End Class
