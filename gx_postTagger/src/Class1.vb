' Post-processing plugin that edits the tags of a finished file in place, depending on saved
' settings: it embeds downloaded cover art, writes a fixed comment and adds fetched lyrics. Before
' processFile is called, the host must set the source path and the artist and album properties.
' processFile then runs the three steps in that order, and each step reopens the file at sFile, so
' later steps see what earlier ones saved. Cover art is looked up from the artist and album
' properties, while lyrics use the artist and title read back from the file's own tag.
Imports AddIns.Interfaces
Imports taglib
Imports System.Drawing.Imaging
Imports System.Text
Imports System.Xml



Public Class Class1

    Implements IPostPlugin

    Dim objHost As IHost
    Private sFile As String
    Private dFile As String
    ''' <summary>
    ''' Backing fields for the five tag properties. Inside this class only artist and album are
    ''' read, by the cover-art step.
    ''' </summary>
    Dim __Artist, __Album, __Title, __Year, __Track As String


    Public Property _Year As String Implements IPostPlugin._Year
        Get
            Return (__Year)
        End Get
        Set(value As String)
            __Year = value
        End Set
    End Property

    Public Property _Track As String Implements IPostPlugin._Track
        Get
            Return __Track
        End Get
        Set(value As String)
            __Track = value
        End Set
    End Property

    Public Property _Title As String Implements IPostPlugin._Title
        Get
            Return __Title
        End Get
        Set(value As String)
            __Title = value
        End Set
    End Property
    Public Property _Album As String Implements IPostPlugin._Album
        Get
            Return __Album
        End Get
        Set(value As String)
            __Album = value
        End Set
    End Property

    Public Property _Artist As String Implements IPostPlugin._Artist
        Get
            Return __Artist
        End Get
        Set(value As String)
            __Artist = value
        End Set
    End Property

    Public Sub Initialize(ByVal Host As IHost) Implements IPostPlugin.Initialize
        objHost = Host
    End Sub

    Public Function TypeOfAddIn() As String Implements AddIns.Interfaces.IPostPlugin.TypeOfAddIn
        Return "post"
    End Function

    Public ReadOnly Property Name As String Implements AddIns.Interfaces.IPostPlugin.Name
        Get
            Return "Postprocessor Tagger"
        End Get
    End Property

    Public Property strSourceFile As String Implements AddIns.Interfaces.IPostPlugin.strSourceFile
        Get
            Return sFile
        End Get
        Set(value As String)
            sFile = value
        End Set
    End Property

    Public Property strDestinationFile As String Implements AddIns.Interfaces.IPostPlugin.strDestinationFile
        Get
            Return dFile
        End Get
        Set(value As String)
            dFile = value
        End Set
    End Property

    ''' <summary>
    ''' Whenever this returns, it returns True. Cover-art and lyrics errors are swallowed by their
    ''' Catch blocks, but the comment step has no Try, so an error there reaches the caller.
    ''' </summary>
    Public Function processFile() As Boolean Implements AddIns.Interfaces.IPostPlugin.processFile


        If My.Settings.CovertArt = True Then


            Try

                Dim _Filepath As String
                Dim strArtWorkUrl As String

                Randomize()
                ' Rnd returns a value from 0 up to below 1, so the name number lies between 0 and
                ' 999,999,999; for example, 0.25 gives "gxT250000000.jpg" under the temp folder.
                Dim lRandom As Int64 = Rnd(1) * 1000000000
                _Filepath = IO.Path.Combine(My.Application.Info.DirectoryPath, "temp", "gxT" & lRandom & ".jpg")

                ' An empty result means the lookup failed or found no third image element, and
                ' then nothing is downloaded or embedded.
                strArtWorkUrl = GetArtWork(_Artist, _Album, My.Settings.API_Key)

                If strArtWorkUrl <> "" Then

                    Dim _cover As Drawing.Image
                    _cover = GetPicture(strArtWorkUrl)
                    ' If the download failed, GetPicture returned Nothing and this call throws, so
                    ' the Catch below skips the embedding.
                    _cover.Save(_Filepath, Drawing.Imaging.ImageFormat.Jpeg)
                    _cover.Dispose()
                    ' The image goes to disk first because SaveAlbumArt builds the picture from a
                    ' file path; the temporary file is removed once it is embedded.
                    SaveAlbumArt(_Filepath, sFile)
                    IO.File.Delete(_Filepath)

                End If
            Catch ex As Exception

            End Try

        End If

        ' Unlike the other two steps, this is not inside a Try, so a read or save failure here
        ' ends processFile with an exception.
        If My.Settings.Comment = True Then
            Dim oT As cTag
            oT = New cTag
            oT.readTag(sFile)
            oT.sTag.Comment = My.Settings.CommentText
            oT.saveTag(sFile)
        End If


        If My.Settings.Lyrics = True Then

            Try


                Dim oT As cTag
                oT = New cTag
                oT.readTag(sFile)

                Dim f As TagLib.File
                Dim strLyrics As String
                ' Artist and title come from the tag as it now stands on disk, after any cover or
                ' comment save above.
                strLyrics = LyricSearch(oT.sTag.Artist, oT.sTag.Title)
                ' When no song is found, the tag is left as it was.
                If strLyrics = "" Then Exit Try
                ' The file is opened again directly through TagLib rather than through cTag, and
                ' only the lyrics field is changed before saving.
                f = TagLib.File.Create(sFile)
                f.Tag.Lyrics = strLyrics
                f.Save()
            Catch ex As Exception

            End Try
        End If

        Return True

    End Function


    ''' <summary>
    ''' Checks that the song exists before fetching it. It returns an empty string when the song is
    ''' not found, and processFile treats that as the signal to leave the tag alone.
    ''' </summary>
    Private Function LyricSearch(artist As String, title As String)

        Dim myLyric As com.wikia.lyrics.LyricWiki
        myLyric = New com.wikia.lyrics.LyricWiki


        If myLyric.checkSongExists(artist, title) = True Then


            'ok found
            Dim songLyrics As com.wikia.lyrics.LyricsResult
            songLyrics = myLyric.getSong(artist, title)
            Dim iso As Encoding = Encoding.GetEncoding("ISO-8859-1")
            Dim utf8 As Encoding = Encoding.UTF8
            Dim s As String = songLyrics.lyrics
            ' Turns text whose UTF-8 bytes were decoded as ISO-8859-1 back into proper text. For
            ' example, "Ã©" becomes the bytes C3 A9, which decode as UTF-8 to "é".
            Dim utfBytes As Byte() = iso.GetBytes(s)
            Return utf8.GetString(utfBytes)

        Else

            'not found
            Return ""

        End If

    End Function


    Public Function GetSuffix() As String Implements AddIns.Interfaces.IPostPlugin.GetSuffix
        Return "Process ID Tags, Cover Art"
    End Function

    Public Sub ShowConfig() Implements AddIns.Interfaces.IPostPlugin.ShowConfig

        ' The settings form is shown without waiting for it to close.
        Dim f As New config
        f.Show()

    End Sub

    Public Sub About() Implements AddIns.Interfaces.IPostPlugin.About

        Dim strText As String

        strText = "PelraVex Transcoder Postprocessor Tagger Plugin" & vbLf
        strText = strText & "(C) 2013 by Jane Doe" & vbLf
        strText = strText & "All rights reserved" & vbLf

        MsgBox(strText, MsgBoxStyle.Information, "About")


    End Sub

    Public Function GetFormatLong() As String Implements AddIns.Interfaces.IPostPlugin.GetFormatLong
        Return "Postprocessor Tagger"
    End Function


    ''' <summary>
    ''' Queries the audioscrobbler album.getinfo service and returns the URL of the third image
    ''' element in its XML reply. Any failure or missing image gives an empty string, which
    ''' processFile uses to skip cover art.
    ''' </summary>
    Public Function GetArtWork(ByVal artist As String, ByVal album As String, ByVal myApiKey As String) As String

        Dim picUrl As String = ""

        Dim imageUrl As String = String.Empty
        Try

            Dim strq As String
            ' A null artist or album is sent as empty, and each is percent-escaped so slashes and
            ' spaces stay inside the query value; for example, "AC/DC" becomes "AC%2FDC".
            strq = "http://ws.audioscrobbler.com/2.0/?method=" & "album.getinfo&api_key=" & myApiKey & "&artist=" &
                Uri.EscapeDataString(If(artist, "")) & "&album=" & Uri.EscapeDataString(If(album, ""))

            Dim xmlSettings As XmlReaderSettings = New XmlReaderSettings()
            xmlSettings.IgnoreWhitespace = True
            xmlSettings.IgnoreComments = True

            Dim x As Integer = 0
            ' Creating the reader from the URL makes the web request. Network, HTTP or XML errors
            ' all fall through to the Catch and leave picUrl empty.
            Using objXmlReader As XmlReader = XmlReader.Create(strq, xmlSettings)

                While objXmlReader.Read()
                    If (objXmlReader.NodeType = XmlNodeType.Element And _
                        "image" = objXmlReader.LocalName) Then
                        ' Only the third image element in document order is taken; the first two
                        ' are counted and skipped. If the response has fewer than three,
                        ' imageUrl stays empty and an empty URL is returned.
                        If x = 2 Then
                            ' Reads the element's text, which is the image URL, and stops
                            ' scanning.
                            imageUrl = objXmlReader.ReadElementString("image")
                            Exit While
                        Else
                            x = x + 1
                        End If
                    End If
                End While
            End Using

            If Not String.IsNullOrEmpty(imageUrl) Then
                picUrl = imageUrl

            End If
        Catch ex As Exception
            'something went wrong.
        End Try

        Return picUrl
    End Function

    ''' <summary>
    ''' Downloads the whole image into memory and decodes it. Any download or decode error returns
    ''' Nothing instead of throwing.
    ''' </summary>
    Private Function GetPicture(ByVal url As String) As Drawing.Image
        Try
            'Declare webClient
            Using webClient As New System.Net.WebClient
                'Download picture from Url as Bytes
                Dim memStream As New System.IO.MemoryStream(webClient.DownloadData(url))
                Return Drawing.Image.FromStream(memStream) 'Return memStream as Image
            End Using
        Catch ex As Exception
            Return Nothing 'If error, return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Embeds the JPEG at imgPath into strFile as a front-cover ID3v2 picture frame. It returns
    ''' False on any error, and processFile ignores the result.
    ''' </summary>
    Private Function SaveAlbumArt(ByVal imgPath As String, ByVal strFile As String) As Boolean


        Dim pics() As TagLib.IPicture


        Try
            'Create Temporary taglib file variable
            Dim f As TagLib.File
            'Create file variable from the target file path
            f = TagLib.File.Create(strFile)
            'Get path of new image I downloaded
            Dim Cover As New TagLib.Picture(imgPath)
            'Give the attachPicture frame the converted Coverart Image
            Dim Frame As New TagLib.Id3v2.AttachedPictureFrame(Cover)
            'Put a description into the image (optional)
            Frame.MimeType = "image/jpeg"
            ' Labels the frame as the front cover, so readers can pick it out from other embedded
            ' pictures.
            Frame.Description = "Front Cover"
            'Set picture frame position, in this case, front cover.  
            Frame.Type = TagLib.PictureType.FrontCover
            'Set a temporary IPicture array, and put our coverart image frame in it.
            pics = New TagLib.IPicture() {Frame}
            'Put that image into the file
            f.Tag.Pictures = pics
            'Save everything back to the file
            f.Save()

            ' True means the file was saved with the new picture.
            Return True
        Catch ex As Exception
            Return False
        End Try


    End Function


End Class
