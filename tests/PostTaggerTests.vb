' The post tagger (gx_postTagger) against the stub server (stubs/server), and its tag class cTag.
Public Class PostTaggerTests

    ''' <summary>
    ''' ffmpeg builds one second of sine through lavfi and writes artist and title as metadata; the
    ''' output format follows the file extension, so this one helper makes both MP3 and M4A files.
    ''' </summary>
    Function MakeAudio(ByVal name As String, ByVal artist As String, ByVal title As String) As String
        Dim file As String = Scratch(name)
        Run("ffmpeg", String.Format("-v quiet -f lavfi -i sine=d=1 -metadata artist=""{0}"" -metadata title=""{1}"" ""{2}""", artist, title, file))
        Return file
    End Function

    ''' <summary>
    ''' Cover art, comment and lyrics are switched on in the shared settings before the tagger is
    ''' built, so every processFile call here tries all three lookups.
    ''' </summary>
    Function Tagger(ByVal file As String, ByVal artist As String, ByVal album As String) As AddIns.Interfaces.IPostPlugin
        Dim s As ApplicationSettingsBase = SettingsOf(GetType(gx_postTagger.Class1))
        s("CovertArt") = True
        s("Comment") = True
        s("CommentText") = "tagged by the test"
        s("Lyrics") = True
        Dim addin As AddIns.Interfaces.IPostPlugin = New gx_postTagger.Class1
        addin.strSourceFile = file
        ' Source and destination are the same path, so the tags are written into the file in
        ' place.
        addin.strDestinationFile = file
        addin._Artist = artist
        addin._Album = album
        Return addin
    End Function

    <Fact>
    Sub ProcessFileEmbedsCoverCommentAndLyrics()
        Dim mp3 As String = MakeAudio("tagger.mp3", "Salt & Pepper", "Morning Toast")
        Assert.True(Tagger(mp3, "Salt & Pepper", "Bread & Butter").processFile())
        ' The file is reopened with TagLib, so the checks read what reached the disk.
        Dim tag As TagLib.Tag = TagLib.File.Create(mp3).Tag
        Assert.Equal(TagLib.PictureType.FrontCover, tag.Pictures(0).Type)
        ' The embedded cover is compared with the served covers/bread.png: the sizes must match,
        ' and the green channel at two points may differ by up to 8, so small pixel changes still
        ' pass.
        Using cover As New Drawing.Bitmap(New MemoryStream(tag.Pictures(0).Data.Data)), served As New Drawing.Bitmap(Path.Combine(BinDir, "server", "covers", "bread.png"))
            Assert.Equal(served.Size, cover.Size)
            For Each p As Drawing.Point In {New Drawing.Point(10, 10), New Drawing.Point(150, 150)}
                Assert.InRange(CInt(cover.GetPixel(p.X, p.Y).G) - served.GetPixel(p.X, p.Y).G, -8, 8)
            Next
        End Using
        Assert.Equal("tagged by the test", tag.Comment)
        ' The served lyrics come back joined with line feeds only.
        Assert.Equal("Butter on the bread" & vbLf & "Salt upon the table" & vbLf & "Morning comes again", tag.Lyrics)
    End Sub

    <Fact>
    Sub ProcessFileFindsNothingForUnknownAlbumAndSong()
        Dim mp3 As String = MakeAudio("tagger-unknown.mp3", "Nobody", "No Song")
        ' When nothing is found, processFile still returns True, and the file gets no picture and
        ' no lyrics.
        Assert.True(Tagger(mp3, "Nobody", "No Album").processFile())
        Dim tag As TagLib.Tag = TagLib.File.Create(mp3).Tag
        Assert.Empty(tag.Pictures)
        Assert.Null(tag.Lyrics)
    End Sub

    <Fact>
    Sub ConfigLoadsAndSavesItsSettings()
        Dim s As ApplicationSettingsBase = SettingsOf(GetType(gx_postTagger.Class1))
        s("CovertArt") = True
        s("Comment") = False
        s("CommentText") = "old"
        s("Lyrics") = False
        Using f As New gx_postTagger.config
            f.Show()
            Assert.True(CType(Ctl(f, "chkCoverArt"), CheckBox).Checked)
            Assert.False(CType(Ctl(f, "chkExtraComment"), CheckBox).Checked)
            Assert.Equal("old", Ctl(f, "txtExtraComment").Text)
            CType(Ctl(f, "chkCoverArt"), CheckBox).Checked = False
            CType(Ctl(f, "chkExtraComment"), CheckBox).Checked = True
            CType(Ctl(f, "chkLyrics"), CheckBox).Checked = True
            Ctl(f, "txtExtraComment").Text = "new"
            CType(Ctl(f, "btnSave"), Button).PerformClick()
        End Using
        ' All four settings are checked together: cover off, comment on, the new text, and lyrics
        ' on.
        Assert.Equal({False, True, "new", True}, {s("CovertArt"), s("Comment"), s("CommentText"), s("Lyrics")})
        Using f As New gx_postTagger.config
            f.Show()
            Ctl(f, "txtExtraComment").Text = "dropped"
            CType(Ctl(f, "btnCancel"), Button).PerformClick()
        End Using
        ' Cancel must discard the edited text.
        Assert.Equal("new", s("CommentText"))
    End Sub

    <Theory>
    <InlineData("ctag.m4a")>
    <InlineData("ctag.mp3")>
    Sub CTagSavesAndReadsBackTags(ByVal name As String)
        Dim file As String = MakeAudio(name, "a", "t")
        Dim t As New gx_postTagger.cTag
        Assert.True(t.readTag(file))
        t.sTag.Artist = "Artist X"
        t.sTag.Album = "Album Y"
        t.sTag.Track = "3"
        t.sTag.Year = "2001"
        Assert.True(t.saveTag(file))
        Dim back As New gx_postTagger.cTag
        ' A fresh cTag reads the file again, so the values come from disk; Title still holds the
        ' "t" written by ffmpeg, so reading, changing and saving keeps the fields that were not
        ' changed.
        back.readTag(file)
        Assert.Equal({"Artist X", "Album Y", "t", "3", "2001"}, {back.sTag.Artist, back.sTag.Album, back.sTag.Title, back.sTag.Track, back.sTag.Year})
        ' A track that is not a number makes saveTag return False.
        back.sTag.Track = "three"
        Assert.False(back.saveTag(file))
    End Sub

    <Fact>
    Sub SaveTagOfAFileTagLibCannotOpenGivesFalse()
        Dim txt As String = Scratch("ctag.txt")
        File.WriteAllText(txt, "no sound")
        ' Both tag classes return False for a file that TagLib cannot open.
        Assert.False(New gx_postTagger.cTag().saveTag(txt))
        Assert.False(New addin.gx_taghelper.tagHelper().saveTag(txt))
    End Sub

    <Fact>
    Sub SaveAllImagesKeepsEveryImage()
        Dim file As String = MakeAudio("ctag-images.mp3", "a", "t")
        Using front As New Drawing.Bitmap(8, 8), back As New Drawing.Bitmap(16, 16)
            ' The front image is 8×8 and the back 16×16, so the two pictures differ in size as
            ' well as in type.
            Dim pics As New List(Of gx_postTagger.cTag.SongPic) From {New gx_postTagger.cTag.SongPic With {.i = front, .type = TagLib.PictureType.FrontCover}, New gx_postTagger.cTag.SongPic With {.i = back, .type = TagLib.PictureType.BackCover}}
            Assert.True(New gx_postTagger.cTag().SaveAllImages(file, pics))
            ' The pictures are stored in list order.
            Assert.Equal(New TagLib.PictureType() {TagLib.PictureType.FrontCover, TagLib.PictureType.BackCover}, TagLib.File.Create(file).Tag.Pictures.Select(Function(p) p.Type).ToArray())
            Dim helperPics As New List(Of addin.gx_taghelper.tagHelper.SongPic) From {New addin.gx_taghelper.tagHelper.SongPic With {.i = back, .type = TagLib.PictureType.BackCover}, New addin.gx_taghelper.tagHelper.SongPic With {.i = front, .type = TagLib.PictureType.FrontCover}}
            ' The second call, with the order reversed, must leave exactly two pictures in its own
            ' order, so SaveAllImages replaces the earlier pictures instead of adding to them.
            Assert.True(New addin.gx_taghelper.tagHelper().SaveAllImages(file, helperPics))
            Assert.Equal(New TagLib.PictureType() {TagLib.PictureType.BackCover, TagLib.PictureType.FrontCover}, TagLib.File.Create(file).Tag.Pictures.Select(Function(p) p.Type).ToArray())
        End Using
    End Sub

End Class
