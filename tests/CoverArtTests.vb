' The Last.fm cover-art add-in (gxCoverArt.LastFM) against the stub server (stubs/server).
Public Class CoverArtTests

    Function Lookup(ByVal artist As String, ByVal album As String) As AddIns.Interfaces.ICoverArt.AlbumInfo
        Dim addin As AddIns.Interfaces.ICoverArt = New gxCoverArt.LastFM.Class1
        Return addin.GetAlbumArt(New AddIns.Interfaces.ICoverArt.AlbumInfo With {.Artist = artist, .Album = album})
    End Function

    <Fact>
    Sub GetAlbumArtReturnsTheServedCover()
        ' The request uses "&" and the expected names use "and", so the test requires the returned
        ' AlbumInfo to carry names that differ from the ones passed in.
        Dim ai As AddIns.Interfaces.ICoverArt.AlbumInfo = Lookup("Salt & Pepper", "Bread & Butter")
        Assert.Equal("Salt and Pepper", ai.Artist)
        Assert.Equal("Bread and Butter", ai.Album)
        ' The check compares the size and two sample pixels rather than the bytes, so an image the
        ' add-in decodes and re-encodes still passes.
        Using served As New Drawing.Bitmap(Path.Combine(BinDir, "server", "covers", "bread.png")), img As New Drawing.Bitmap(ai.img)
            Assert.Equal(served.Size, img.Size)
            For Each p As Drawing.Point In {New Drawing.Point(10, 10), New Drawing.Point(150, 150)}
                Assert.Equal(served.GetPixel(p.X, p.Y), img.GetPixel(p.X, p.Y))
            Next
        End Using
    End Sub

    <Fact>
    Sub GetAlbumArtFindsNoImageForAnUnknownAlbum()
        Assert.Null(Lookup("Nobody", "No Album").img)
        ' Nothing for both names must also end with no image, not an exception.
        Assert.Null(Lookup(Nothing, Nothing).img)
    End Sub

End Class
