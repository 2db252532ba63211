' Reads and writes basic audio metadata (album, artist, title, track, year, comment, genre) and
' embedded pictures through TagLib. Tag values live in the public sTag structure between calls.
' readTag fills sTag from a file, and saveTag writes sTag back. saveTag chooses by lower-cased
' extension between running an external Tools\tag.exe for a few formats and using TagLib for the
' rest, so callers must read or set sTag before calling saveTag. SaveAllImages encodes a list of
' SongPic images as JPEG and stores them as the file's pictures.
Imports System.Text.RegularExpressions

Public Class cTag
    ''' <summary>
    ''' Shared between readTag and saveTag: readTag overwrites each field it reaches, and saveTag
    ''' only reads the fields, so whatever sits here when saveTag runs is what gets written.
    ''' </summary>
    Public sTag As mTag
    Public allImages As LinkedList(Of SongPic)

    ''' <summary>
    ''' Returns True once all seven fields are copied, and False if TagLib cannot open the file or
    ''' any read throws. On failure, the fields assigned before the exception keep their new values
    ''' and the rest keep their old ones. Text fields that are Nothing or empty become "", so sTag
    ''' never gets Nothing from this path.
    ''' </summary>
    Public Function readTag(ByVal strFileName As String) As Boolean
        Dim nfoFile As IO.FileInfo = New IO.FileInfo(strFileName)
        Dim Extension As String = LCase(nfoFile.Extension)

        Try
            ' Create throws for files or formats TagLib cannot handle, and the Catch below turns
            ' that into a False result.
            Dim tagFile As TagLib.File = TagLib.File.Create(strFileName)
            Dim Tag_Album As String = tagFile.Tag.Album
            If Not String.IsNullOrEmpty(Tag_Album) Then
                sTag.Album = Tag_Album
            Else
                sTag.Album = ""
            End If

            Dim tag_Performers As String = tagFile.Tag.FirstPerformer
            If Not String.IsNullOrEmpty(tag_Performers) Then
                sTag.Artist = tag_Performers
            Else
                sTag.Artist = ""
            End If

            Dim txt_Comment As String = tagFile.Tag.Comment
            If Not String.IsNullOrEmpty(txt_Comment) Then
                sTag.Comment = txt_Comment
            Else
                sTag.Comment = ""
            End If

            Dim txt_Title As String = tagFile.Tag.Title
            If Not String.IsNullOrEmpty(txt_Title) Then
                sTag.Title = txt_Title
            Else
                sTag.Title = ""
            End If

            ' Tag.Track is an unsigned number converted to text here, so a missing track arrives
            ' as "0" rather than empty and the Else branch is not reached. Tag.Year below behaves
            ' the same way.
            Dim tag_Track As String = tagFile.Tag.Track
            If Not String.IsNullOrEmpty(tag_Track) Then
                sTag.Track = tag_Track
            Else
                sTag.Track = ""
            End If

            Dim tag_Year As String = tagFile.Tag.Year
            If Not String.IsNullOrEmpty(tag_Year) Then
                sTag.Year = tag_Year
            Else
                sTag.Year = ""
            End If

            Dim tag_Genre As String = tagFile.Tag.FirstGenre
            If Not String.IsNullOrEmpty(tag_Genre) Then
                sTag.Genre = tag_Genre
            Else
                sTag.Genre = ""
            End If

        Catch ex As Exception
            Return False

        End Try
        Return True

    End Function

    ''' <summary>
    ''' Wraps a value in double quotes for a command line, escaping it so that a program splitting
    ''' arguments by the usual Windows rules gets back the original text. Nothing becomes "", which
    ''' still passes an empty argument.
    ''' </summary>
    Private Shared Function QuoteArg(ByVal value As String) As String
        If value Is Nothing Then value = ""
        ' Each quote, together with any backslashes right before it, has those backslashes doubled
        ' and the quote escaped: a"b becomes a\"b, and a\"b becomes a\\\"b.
        value = Regex.Replace(value, "(\\*)""", "$1$1\""")
        ' Trailing backslashes are doubled so they do not escape the closing quote: C:\dir\
        ' becomes "C:\dir\\" after wrapping.
        value = Regex.Replace(value, "(\\+)$", "$1$1")
        Return """" & value & """"
    End Function

    ''' <summary>
    ''' Returns False for .ac3, and also when TagLib cannot open the file, convert a value or save.
    ''' The tag.exe branch returns True once the tool exits, whatever the tool reported.
    ''' </summary>
    Public Function saveTag(ByVal strFileName As String) As Boolean

        Dim nfoFile As IO.FileInfo = New IO.FileInfo(strFileName)
        Dim Extension As String = LCase(nfoFile.Extension)
        '------------- TAG schreiben ---------
        Select Case Extension
            Case ".ac3"
                ' no tags possible
                Return False
            Case ".ofr", ".spx", ".tta", ".tak"
                ' The trailing space after tag.exe separates the program from the first option.
                ' Each option is then followed by its quoted value, and the quoted file name comes
                ' last.
                Dim tagapp As String = My.Application.Info.DirectoryPath & "\Tools\tag.exe "
                Dim tagapp_param As String = ""

                tagapp_param = tagapp_param & " --artist " & QuoteArg(sTag.Artist) & " "
                tagapp_param = tagapp_param & " --album " & QuoteArg(sTag.Album) & " "
                tagapp_param = tagapp_param & " --title " & QuoteArg(sTag.Title) & " "
                tagapp_param = tagapp_param & " --track " & QuoteArg(sTag.Track) & " "
                tagapp_param = tagapp_param & " --year " & QuoteArg(sTag.Year) & " "
                tagapp_param = tagapp_param & " --comment " & QuoteArg(sTag.Comment) & " "
                tagapp_param = tagapp_param & " --genre " & QuoteArg(sTag.Genre) & " "
                tagapp = tagapp & tagapp_param & QuoteArg(strFileName)
                ' Wait set to True blocks until tag.exe exits, so the file has been processed
                ' before saveTag returns. Hide keeps the tool's window from showing.
                Shell(tagapp, AppWinStyle.Hide, True)

            Case Else
                Try
                    Select Case Extension
                        ' Track and Year must hold unsigned integer text. CUInt throws on "" or
                        ' "abc", and the outer Catch turns that into False; because Save has not
                        ' yet run, the file on disk stays unchanged.
                        Case ".mp3", ".mp2", ".mp1", ".mpeg"
                            Dim MP3Tag As TagLib.File = TagLib.File.Create(strFileName)
                            MP3Tag.Tag.Album = sTag.Album
                            MP3Tag.Tag.Performers = New String() {sTag.Artist}
                            MP3Tag.Tag.Comment = sTag.Comment
                            MP3Tag.Tag.Genres = New String() {sTag.Genre}
                            MP3Tag.Tag.Track = CUInt(sTag.Track)
                            MP3Tag.Tag.Title = sTag.Title
                            MP3Tag.Tag.Year = CUInt(sTag.Year)
                            MP3Tag.Save()
                        Case ".ape"
                            ' The implicit cast to the format-specific TagLib class throws if
                            ' Create returns a different class for this file, and the outer Catch
                            ' turns that into False.
                            Dim APETag As TagLib.Ape.File = TagLib.File.Create(strFileName)
                            APETag.Tag.Album = sTag.Album
                            APETag.Tag.Performers = New String() {sTag.Artist}
                            APETag.Tag.Comment = sTag.Comment
                            APETag.Tag.Genres = New String() {sTag.Genre}
                            APETag.Tag.Track = CUInt(sTag.Track)
                            APETag.Tag.Title = sTag.Title
                            APETag.Tag.Year = CUInt(sTag.Year)
                            APETag.Save()
                        Case ".flac"
                            Dim FLACTag As TagLib.Flac.File = TagLib.File.Create(strFileName)
                            FLACTag.Tag.Album = sTag.Album
                            FLACTag.Tag.Performers = New String() {sTag.Artist}
                            FLACTag.Tag.Comment = sTag.Comment
                            FLACTag.Tag.Genres = New String() {sTag.Genre}
                            FLACTag.Tag.Track = CUInt(sTag.Track)
                            FLACTag.Tag.Title = sTag.Title
                            FLACTag.Tag.Year = CUInt(sTag.Year)
                            FLACTag.Save()
                        Case ".wv"
                            Dim WVTag As TagLib.WavPack.File = TagLib.File.Create(strFileName)
                            WVTag.Tag.Album = sTag.Album
                            WVTag.Tag.Performers = New String() {sTag.Artist}
                            WVTag.Tag.Comment = sTag.Comment
                            WVTag.Tag.Genres = New String() {sTag.Genre}
                            WVTag.Tag.Track = CUInt(sTag.Track)
                            WVTag.Tag.Title = sTag.Title
                            WVTag.Tag.Year = CUInt(sTag.Year)
                            WVTag.Save()
                        Case ".mpc"
                            Dim MPCTag As TagLib.MusePack.File = TagLib.File.Create(strFileName)
                            MPCTag.Tag.Album = sTag.Album
                            MPCTag.Tag.Performers = New String() {sTag.Artist}
                            MPCTag.Tag.Comment = sTag.Comment
                            MPCTag.Tag.Genres = New String() {sTag.Genre}
                            MPCTag.Tag.Track = CUInt(sTag.Track)
                            MPCTag.Tag.Title = sTag.Title
                            MPCTag.Tag.Year = CUInt(sTag.Year)
                            MPCTag.Save()
                        Case ".mp4", ".m4a", ".m4b"
                            Dim MP4Tag As TagLib.Mpeg4.File = TagLib.File.Create(strFileName)
                            MP4Tag.Tag.Album = sTag.Album
                            MP4Tag.Tag.Performers = New String() {sTag.Artist}
                            MP4Tag.Tag.Comment = sTag.Comment
                            MP4Tag.Tag.Genres = New String() {sTag.Genre}
                            MP4Tag.Tag.Track = CUInt(sTag.Track)
                            MP4Tag.Tag.Title = sTag.Title
                            MP4Tag.Tag.Year = CUInt(sTag.Year)
                            MP4Tag.Save()
                        Case ".aac"
                            Dim AACTag As TagLib.Aac.File = TagLib.File.Create(strFileName, TagLib.ReadStyle.Average)
                            AACTag.Tag.Album = sTag.Album
                            AACTag.Tag.Performers = New String() {sTag.Artist}
                            AACTag.Tag.Comment = sTag.Comment
                            AACTag.Tag.Genres = New String() {sTag.Genre}
                            AACTag.Tag.Track = CUInt(sTag.Track)
                            AACTag.Tag.Title = sTag.Title
                            AACTag.Tag.Year = CUInt(sTag.Year)
                            AACTag.Save()
                        Case ".wma"
                            Dim ASFTag As TagLib.Asf.File = TagLib.File.Create(strFileName)
                            ASFTag.Tag.Album = sTag.Album
                            ASFTag.Tag.Performers = New String() {sTag.Artist}
                            ASFTag.Tag.Comment = sTag.Comment
                            ASFTag.Tag.Genres = New String() {sTag.Genre}
                            ASFTag.Tag.Track = CUInt(sTag.Track)
                            ASFTag.Tag.Title = sTag.Title
                            ASFTag.Tag.Year = CUInt(sTag.Year)
                            ASFTag.Save()
                        Case ".ogg"
                            Dim OGGTag As TagLib.Ogg.File = TagLib.File.Create(strFileName)
                            OGGTag.Tag.Album = sTag.Album
                            OGGTag.Tag.Performers = New String() {sTag.Artist}
                            OGGTag.Tag.Comment = sTag.Comment
                            OGGTag.Tag.Genres = New String() {sTag.Genre}
                            OGGTag.Tag.Track = CUInt(sTag.Track)
                            OGGTag.Tag.Title = sTag.Title
                            OGGTag.Tag.Year = CUInt(sTag.Year)
                            OGGTag.Save()
                        Case ".wav"
                            Dim RIFFTag As TagLib.Riff.File = TagLib.File.Create(strFileName)
                            RIFFTag.Tag.Album = sTag.Album
                            RIFFTag.Tag.Performers = New String() {sTag.Artist}
                            RIFFTag.Tag.Comment = sTag.Comment
                            RIFFTag.Tag.Genres = New String() {sTag.Genre}
                            RIFFTag.Tag.Track = CUInt(sTag.Track)
                            RIFFTag.Tag.Title = sTag.Title
                            RIFFTag.Tag.Year = CUInt(sTag.Year)
                            RIFFTag.Save()
                        Case Else
                            ' An unknown extension that TagLib cannot open or save returns False.
                            Try
                                ' Extensions not listed above go through TagLib's generic File, so
                                ' TagLib's own format detection decides whether the file can be
                                ' tagged.
                                Dim txtfile As TagLib.File = TagLib.File.Create(strFileName)
                                txtfile.Tag.Album = sTag.Album
                                txtfile.Tag.Performers = New String() {sTag.Artist}
                                txtfile.Tag.Comment = sTag.Comment
                                txtfile.Tag.Genres = New String() {sTag.Genre}
                                txtfile.Tag.Track = CUInt(sTag.Track)
                                txtfile.Tag.Title = sTag.Title
                                txtfile.Tag.Year = CUInt(sTag.Year)
                                txtfile.Save()
                            Catch exx As Exception
                                Return False
                            End Try
                    End Select
                    ' Reached only after a TagLib branch has saved without throwing.
                    Return True
                Catch ex As Exception
                    Return False
                End Try
        End Select
        ' Only the tag.exe branch falls through to this line, since every other branch has already
        ' returned.
        Return True

    End Function
    '-------------------------------------------
    Public Function GetAllImages(ByVal strFile As String) As List(Of SongPic)


        ' Each call builds a new list that the caller owns, and it is returned with no entries.
        Dim _Images As New List(Of SongPic)

        Return _Images
    End Function

    ''' <summary>
    ''' Opens the file once and writes all the pictures to it. Every image is re-encoded as JPEG,
    ''' so every frame is labelled image/jpeg.
    ''' </summary>
    Public Function SaveAllImages(ByVal strFile As String, ByVal _Images As List(Of SongPic)) As Boolean

        Dim targetMp3 As TagLib.File = TagLib.File.Create(strFile)
        Dim Artworks As New List(Of TagLib.IPicture)
        ' Pictures accumulate in Artworks. Each pass assigns the whole list so far and saves, so
        ' three images lead to saves holding one, two and then three pictures, plus the final save
        ' after the loop.
        For Each _Image In _Images
            Dim msImage As New IO.MemoryStream()
            ' ToArray copies the complete encoded JPEG from the memory stream, no matter where the
            ' stream position ends up, and those bytes become the picture data.
            _Image.i.Save(msImage, Drawing.Imaging.ImageFormat.Jpeg)
            Dim artworkFrame As New TagLib.Id3v2.AttachedPictureFrame(New TagLib.Picture(New TagLib.ByteVector(msImage.ToArray())))
            artworkFrame.MimeType = "image/jpeg"
            ' The picture role, such as front cover, comes straight from the SongPic entry.
            artworkFrame.Type = _Image.type
            Artworks.Add(artworkFrame)
            ' Assigning Pictures replaces every picture already in the file's tag, so the file
            ' ends with exactly the images in _Images, in list order.
            targetMp3.Tag.Pictures = Artworks.ToArray()
            Threading.Thread.Sleep(50)
            targetMp3.Save()
        Next
        ' Also runs for an empty list, where no Pictures assignment happened and the tag is saved
        ' as it was read.
        targetMp3.Save()

        ' There is no Try here, so a file TagLib cannot open or an image that fails to encode
        ' throws to the caller instead of giving False.
        Return True

    End Function

    ''' <summary>
    ''' Pairs an image with its TagLib picture role for SaveAllImages; the image must support Save
    ''' to a stream as JPEG.
    ''' </summary>
    Public Structure SongPic
        Public i As Image
        Public type As TagLib.PictureType
    End Structure

    ''' <summary>
    ''' Plain text tag values filled by readTag and written by saveTag. Track and Year stay strings
    ''' here but must parse as unsigned integers for the TagLib save branches.
    ''' </summary>
    Public Structure mTag
        Public Artist As String
        Public Album As String
        Public Title As String
        Public Year As String
        Public Track As String
        Public Comment As String
        Public Genre As String
    End Structure

End Class
