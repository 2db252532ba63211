' TagHelper is simply a wrapper-class for TagLib-Sharp.
' Its sole purpose is to simplify the usage of TagLib-Sharp
' down to simple file = openanotherfile operations.
' All notes given in the if/elseif statements are personal notes
' from the perspective of a new user wondering why this changes this
' value to do this when he sets/gets that value.  Which was all too often.

''' <summary>
''' TagHelper : A wrapper-class for TagLib-Sharp. 
''' </summary>
''' <remarks></remarks>
Public Class tagHelper
    '' In the interest of simplicity, I'm condensing all the tags together in one structure.
    '' Thus, any format whose tag contains one item cannot directly input that into another,
    '' and loss of information could potentially occur because of this. 
    ''
    '' E.G., ape can contain multiple Artists, as can ID3.
    '' Thus 'Artists = Microsoft.VisualBasic.Split(MyTag.Artist, "|||") would be valid there.
    '' Instead, for sake of this tag engine, everything's considered to contain only "One Of These"
    Public Structure SongPic
        ' Various pieces of information about images. 
        ' Id3 images are actually included in the song tag
        ' and so to save for that, we just need the image and data.
        Public i As Drawing.Image
        ''' <summary>
        ''' This PictureType is copied onto the embedded frame in SaveAllImages, so it decides
        ''' how players label the picture.
        ''' </summary>
        Public type As TagLib.PictureType
    End Structure
    ''' <summary>
    ''' Every field is a String, but Track and Year must hold digits only for saveTag to
    ''' succeed, because both are converted to UInteger there.
    ''' </summary>
    Public Structure mTag
        ' sAlbum = Album Title, and is in all formats
        ' sArtist = Artist, Leader, Producer, etc...these are all formatted in all tags as "Artist"
        ' sTitle = Title of the song. In all tags as This. 
        ' sYear = Year. Every tag has one.
        ' sTrack = Some formats have "X of Y", some have X, Some have Y. Take your pick. Ironically, I'm storing this as a string, but with uint value.
        ' sComment = Actually every tag has one of these, no matter what you'd believe
        ' sGenre = Standard
        Public Artist As String
        Public Album As String
        Public Title As String
        Public Year As String
        Public Track As String
        Public Comment As String
        Public Genre As String
    End Structure
    ''' <summary>
    ''' sTag stores all the tag information
    ''' </summary>
    ''' <remarks></remarks>
    Public sTag As mTag
    Public allImages As LinkedList(Of SongPic)
    ''' <summary>
    ''' ReadTag reads tag information, at the moment, only to my needs,
    ''' but in a way that is easily expanded to other needs. 
    ''' </summary>
    ''' <param name="strFileName">Any valid (or not, ergo Try-part) file path to a TagLib-supported format with tag.</param>
    ''' <returns>boolean. true if successful, false if an error was handled.</returns>
    ''' <remarks></remarks>
    Public Function readTag(ByVal strFileName As String) As Boolean
        ' If Create fails on a missing or unsupported file, no field is assigned and sTag
        ' keeps its previous values.
        Try
            Dim TagFile As TagLib.File = TagLib.File.Create(strFileName)

            Dim sAlbum As String = TagFile.Tag.Album
            If ((Not String.IsNullOrEmpty(sAlbum))) Then
                sTag.Album = sAlbum
            Else
                sTag.Album = ""
            End If

            ' Only the first performer is kept, to fit the one-value-per-field rule of mTag.
            Dim sArtist As String = TagFile.Tag.FirstPerformer
            If ((Not String.IsNullOrEmpty(sArtist))) Then
                sTag.Artist = sArtist
            Else
                sTag.Artist = ""
            End If

            Dim sComment As String = TagFile.Tag.Comment
            If ((Not String.IsNullOrEmpty(sComment))) Then
                sTag.Comment = sComment
            Else
                sTag.Comment = ""
            End If

            Dim sTitle As String = TagFile.Tag.Title
            If ((Not String.IsNullOrEmpty(sTitle))) Then
                sTag.Title = sTitle
            Else
                sTag.Title = ""
            End If

            ' Tag.Track is a UInteger, so an untagged track reads back as "0" rather than "".
            ' For example, no track number gives "0", and saving that writes 0 again.
            Dim Track As String = TagFile.Tag.Track
            If ((Not String.IsNullOrEmpty(Track))) Then
                sTag.Track = Track
            Else
                sTag.Track = ""
            End If

            ' Year works the same way as Track, so a missing year comes back as "0".
            Dim Year As String = TagFile.Tag.Year
            If ((Not String.IsNullOrEmpty(Year))) Then
                sTag.Year = Year
            Else
                sTag.Year = ""
            End If

            ' Only the first genre is kept, like the artist.
            Dim sGenre As String = TagFile.Tag.FirstGenre
            If ((Not String.IsNullOrEmpty(sGenre))) Then
                sTag.Genre = sGenre
            Else
                sTag.Genre = ""
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' These tag files don't support easy writing to any fields but the most basic
    ''' ('weird' fields like Key/BPM or Volume may not, should not be completely ignored, 
    ''' but make no claims that it will ignore or remove them.
    ''' </summary>
    ''' <param name="strFileName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function saveTag(ByVal strFileName As String) As Boolean
        ' This runs outside the Try, so an invalid path throws to the caller instead of
        ' returning False.
        Dim fnFile As New IO.FileInfo(strFileName)

        ' The extension is lowered so that ".MP3" and ".mp3" fall into the same case.
        Dim strExt As String = LCase(fnFile.Extension)
        ' We don't use the more specific file types here, due to the overwhelming
        ' tag similarity throughout tag formats, and as this is a program and not
        ' a file-manager, it doesn't matter. Use VLC, foobar, or taglib itself to
        ' fine-tune. You don't want those specific tags anyway.
        Try
            Select Case strExt
                Case ".mp3", ".mp2", ".mp1", ".mpeg"
                    Dim sFile As TagLib.File = TagLib.File.Create(strFileName)
                    sFile.Tag.Album = sTag.Album

                    ' This replaces the whole performer list with one entry. A file read with
                    ' several artists keeps only the first after a save.
                    sFile.Tag.Performers = {sTag.Artist}
                    sFile.Tag.Comment = sTag.Comment
                    sFile.Tag.Genres = {sTag.Genre}
                    ' CType throws on "" or on text such as "3/12". The Catch then returns
                    ' False before Save runs, so the file on disk is left unchanged. "7"
                    ' becomes 7.
                    sFile.Tag.Track = CType(sTag.Track, UInteger)
                    sFile.Tag.Title = sTag.Title
                    sFile.Tag.Year = CType(sTag.Year, UInteger)
                    sFile.Save()
                Case ".ape"
                    ' Create returns a TagLib.File. This assignment needs it to be an
                    ' Ape.File, or an InvalidCastException ends in Return False. The same
                    ' holds for each typed case below.
                    Dim sFile As TagLib.Ape.File = TagLib.File.Create(strFileName)
                    sFile.Tag.Album = sTag.Album
                    sFile.Tag.Performers = {sTag.Artist}
                    sFile.Tag.Comment = sTag.Comment
                    sFile.Tag.Genres = {sTag.Genre}
                    sFile.Tag.Track = CType(sTag.Track, UInteger)
                    sFile.Tag.Title = sTag.Title
                    sFile.Tag.Year = CType(sTag.Year, UInteger)
                    sFile.Save()
                Case ".flac"
                    Dim sFile As TagLib.Flac.File = TagLib.File.Create(strFileName)
                    sFile.Tag.Album = sTag.Album
                    sFile.Tag.Performers = {sTag.Artist}
                    sFile.Tag.Comment = sTag.Comment
                    sFile.Tag.Genres = {sTag.Genre}
                    sFile.Tag.Track = CType(sTag.Track, UInteger)
                    sFile.Tag.Title = sTag.Title
                    sFile.Tag.Year = CType(sTag.Year, UInteger)
                    sFile.Save()
                Case ".wv"
                    Dim sFile As TagLib.WavPack.File = TagLib.File.Create(strFileName)
                    sFile.Tag.Album = sTag.Album
                    sFile.Tag.Performers = {sTag.Artist}
                    sFile.Tag.Comment = sTag.Comment
                    sFile.Tag.Genres = {sTag.Genre}
                    sFile.Tag.Track = CType(sTag.Track, UInteger)
                    sFile.Tag.Title = sTag.Title
                    sFile.Tag.Year = CType(sTag.Year, UInteger)
                    sFile.Save()
                Case ".mpc"
                    Dim sFile As TagLib.MusePack.File = TagLib.File.Create(strFileName)
                    sFile.Tag.Album = sTag.Album
                    sFile.Tag.Performers = {sTag.Artist}
                    sFile.Tag.Comment = sTag.Comment
                    sFile.Tag.Genres = {sTag.Genre}
                    sFile.Tag.Track = CType(sTag.Track, UInteger)
                    sFile.Tag.Title = sTag.Title
                    sFile.Tag.Year = CType(sTag.Year, UInteger)
                    sFile.Save()
                Case ".mp4", ".m4a", ".m4b"
                    Dim sFile As TagLib.Mpeg4.File = TagLib.File.Create(strFileName)
                    sFile.Tag.Album = sTag.Album
                    sFile.Tag.Performers = {sTag.Artist}
                    sFile.Tag.Comment = sTag.Comment
                    sFile.Tag.Genres = {sTag.Genre}
                    sFile.Tag.Track = CType(sTag.Track, UInteger)
                    sFile.Tag.Title = sTag.Title
                    sFile.Tag.Year = CType(sTag.Year, UInteger)
                    sFile.Save()
                Case ".aac"
                    ' This is the only case that passes a ReadStyle to Create. The others use
                    ' the default overload.
                    Dim sFile As TagLib.Aac.File = TagLib.File.Create(strFileName, TagLib.ReadStyle.Average)
                    sFile.Tag.Album = sTag.Album
                    sFile.Tag.Performers = {sTag.Artist}
                    sFile.Tag.Comment = sTag.Comment
                    sFile.Tag.Genres = {sTag.Genre}
                    sFile.Tag.Track = CType(sTag.Track, UInteger)
                    sFile.Tag.Title = sTag.Title
                    sFile.Tag.Year = CType(sTag.Year, UInteger)
                    sFile.Save()
                Case ".wma"
                    Dim sFile As TagLib.Asf.File = TagLib.File.Create(strFileName)
                    sFile.Tag.Album = sTag.Album
                    sFile.Tag.Performers = {sTag.Artist}
                    sFile.Tag.Comment = sTag.Comment
                    sFile.Tag.Genres = {sTag.Genre}
                    sFile.Tag.Track = CType(sTag.Track, UInteger)
                    sFile.Tag.Title = sTag.Title
                    sFile.Tag.Year = CType(sTag.Year, UInteger)
                    sFile.Save()
                Case ".ogg"
                    Dim sFile As TagLib.Ogg.File = TagLib.File.Create(strFileName)
                    sFile.Tag.Album = sTag.Album
                    sFile.Tag.Performers = {sTag.Artist}
                    sFile.Tag.Comment = sTag.Comment
                    sFile.Tag.Genres = {sTag.Genre}
                    sFile.Tag.Track = CType(sTag.Track, UInteger)
                    sFile.Tag.Title = sTag.Title
                    sFile.Tag.Year = CType(sTag.Year, UInteger)
                    sFile.Save()
                Case ".wav"
                    Dim sFile As TagLib.Riff.File = TagLib.File.Create(strFileName)
                    sFile.Tag.Album = sTag.Album
                    sFile.Tag.Performers = {sTag.Artist}
                    sFile.Tag.Comment = sTag.Comment
                    sFile.Tag.Genres = {sTag.Genre}
                    sFile.Tag.Track = CType(sTag.Track, UInteger)
                    sFile.Tag.Title = sTag.Title
                    sFile.Tag.Year = CType(sTag.Year, UInteger)
                    sFile.Save()
                Case Else
                    Try
                        Dim sFile As TagLib.File = TagLib.File.Create(strFileName)
                        sFile.Tag.Album = sTag.Album
                        sFile.Tag.Performers = {sTag.Artist}
                        sFile.Tag.Comment = sTag.Comment
                        sFile.Tag.Genres = {sTag.Genre}
                        sFile.Tag.Track = CType(sTag.Track, UInteger)
                        sFile.Tag.Title = sTag.Title
                        sFile.Tag.Year = CType(sTag.Year, UInteger)
                        sFile.Save()
                    Catch ex As Exception
                        Return False
                    End Try
            End Select
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' This returns a new empty list on every call and never opens strFile.
    ''' </summary>
    Public Function GetAllImages(ByVal strFile As String) As List(Of SongPic)
        Return New List(Of SongPic)
    End Function

    Public Function SaveAllImages(ByVal strFile As String, ByVal _Images As List(Of SongPic)) As Boolean
        ' This runs outside any Try, so a bad path or an unreadable image throws to the
        ' caller.
        Dim sFile As TagLib.File = TagLib.File.Create(strFile)
        Dim piList As New List(Of TagLib.IPicture)
        For Each si As SongPic In _Images
            Dim msImage As New IO.MemoryStream()
            ' Every image is re-encoded as JPEG, whatever its source format. That is why the
            ' MIME type below can always be image/jpeg.
            si.i.Save(msImage, Drawing.Imaging.ImageFormat.Jpeg)
            ' The frame is built from the raw JPEG bytes and is assigned through IPicture, so
            ' it is set on whatever tag Create returns.
            Dim piFrame As New TagLib.Id3v2.AttachedPictureFrame(New TagLib.Picture(New TagLib.ByteVector(msImage.ToArray())))

            piFrame.MimeType = "image/jpeg"
            piFrame.Type = si.type
            ' The list holds every picture so far. Assigning it to Pictures replaces the tag's
            ' whole picture list, so the file ends with all the images.
            piList.Add(piFrame)
            sFile.Tag.Pictures = piList.ToArray()
            sFile.Save()
        Next
        sFile.Save()

        Return True
    End Function
End Class
