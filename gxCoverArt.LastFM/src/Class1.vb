' Cover-art add-in that looks up an album through the Last.FM album.getinfo call and returns its
' picture. GetAlbumArt calls GetArtWork to pick an image URL from the XML reply, then GetPicture
' downloads it into an Image. Failures are swallowed: a failed lookup gives an empty URL, the
' download then fails, and img comes back Nothing. SaveAlbumArt separately embeds an image file as
' the front cover in a tagged audio file.
Imports System.IO
Imports System.Net
Imports System.Xml
Imports System.Drawing.Image


Public Class Class1
    Implements AddIns.Interfaces.ICoverArt
    ''' <summary>
    ''' Held per instance and overwritten by each GetAlbumArt call.
    ''' </summary>
    Dim ai As AddIns.Interfaces.ICoverArt.AlbumInfo

    Public Sub About() Implements AddIns.Interfaces.ICoverArt.About
        Dim msg As String = "Cover Art Addin " & GetProvider() & vbLf
        msg = msg & "Version " & GetType(Class1).Assembly.GetName().Version.ToString() & vbLf

        MsgBox(msg, MsgBoxStyle.Information, "About")
    End Sub

    Public Function GetProvider() As String Implements AddIns.Interfaces.ICoverArt.GetProvider
        Return "Last.FM"
    End Function

    Public Function GetAlbumArt(ByVal _AI As AddIns.Interfaces.ICoverArt.AlbumInfo) As AddIns.Interfaces.ICoverArt.AlbumInfo Implements AddIns.Interfaces.ICoverArt.GetAlbumArt
        Dim aURL As String = GetArtWork(_AI.Artist, _AI.Album, My.Settings.APIKey)
        ai.img = GetPicture(aURL)
        ' The lookup above used the original names; the ?. keeps Nothing as Nothing, so "Simon &
        ' Garfunkel" comes back as "Simon and Garfunkel".
        ai.Album = _AI.Album?.Replace("&", "and")
        ai.Artist = _AI.Artist?.Replace("&", "and")
        Return ai
    End Function

    Public Function GetArtWork(ByVal artist As String, ByVal album As String, ByVal myApiKey As String) As String
        Dim sURL As String = ""
        Dim result = String.Empty

        Try
            ' Nothing for artist or album is sent as an empty value; EscapeDataString keeps
            ' characters such as & from breaking the query string.
            Dim url As String = "http://ws.audioscrobbler.com/2.0/?method=album.getinfo&api_key=" & myApiKey & "&artist=" & Uri.EscapeDataString(If(artist, "")) & "&album=" & Uri.EscapeDataString(If(album, ""))
            Dim settings As New XmlReaderSettings()
            settings.IgnoreWhitespace = True
            settings.IgnoreComments = True
            Dim count = 0
            Using reader As XmlReader = XmlReader.Create(url, settings)

                Do While reader.Read()
                    If reader.NodeType = XmlNodeType.Element And reader.LocalName = "image" Then
                        ' The counter starts at 0 and counts image elements in document order, so
                        ' the first two are skipped and the third is read.
                        If count = 2 Then
                            ' ReadElementString throws if the element holds child elements; the
                            ' Catch below then leaves the result empty.
                            result = reader.ReadElementString("image")
                            Exit Do
                        End If
                        count += 1
                    End If
                Loop
            End Using

            If Not String.IsNullOrEmpty(result) Then
                sURL = result
            End If
        Catch xEx As Exception

        End Try

        Return sURL
    End Function

    Private Function GetPicture(ByVal url As String) As System.Drawing.Image
        Try
            Dim webClient As New System.Net.WebClient
            ' The MemoryStream is left open because Image.FromStream needs the stream for the
            ' image's lifetime; an empty URL makes DownloadData throw, giving Nothing.
            Dim data As New MemoryStream(webClient.DownloadData(url))
            Return Image.FromStream(data)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Function SaveAlbumArt(ByVal imgPath As String, ByVal strFile As String) As Boolean
        Try
            Dim f As TagLib.File
            Dim pic As TagLib.Picture
            Dim frame As TagLib.Id3v2.AttachedPictureFrame
            Dim pics As TagLib.IPicture()

            f = TagLib.File.Create(strFile)
            pic = New TagLib.Picture(imgPath)
            frame = New TagLib.Id3v2.AttachedPictureFrame(pic)
            frame.MimeType = pic.MimeType
            frame.Description = "Front Cover"
            frame.Type = TagLib.PictureType.FrontCover
            pics = New TagLib.IPicture() {frame}
            ' Replaces every existing picture in the tag with this single front-cover frame; any
            ' exception returns False.
            f.Tag.Pictures = pics
            f.Save()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
