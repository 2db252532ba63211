Imports System.Drawing

''' <summary>
''' Contract for cover-art lookups. AlbumInfo is a structure passed ByVal, so the add-in works on a
''' copy and its findings reach the caller only through the returned value. Per the remarks, return
''' it only when new art is found; img stays Nothing otherwise.
''' </summary>
Public Interface ICoverArt

    ''' <summary>
    ''' looks for Album Info 
    ''' </summary>
    ''' <param name="_AI">Albuminfos</param>
    ''' <returns>Albuminfos</returns>
    ''' <remarks>Only Return Albuminfos if new ArtCover is found!</remarks>
    Function GetAlbumArt(ByVal _AI As AlbumInfo) As AlbumInfo

    ''' <summary>
    ''' return the name of the provider
    ''' </summary>
    ''' <returns>Provider eg. (Google Imagesearch) for Textoutput or a Downloadsite for linkoutput</returns>
    Function GetProvider() As String

    ''' <summary>
    ''' Is executed if dropdownbuttons Info clicked
    ''' should show some info(Author,regards, Version) of used Addin
    ''' </summary>
    Sub About()

    ''' <summary>
    ''' Albuminfos for the Plugin
    ''' </summary>
    Structure AlbumInfo

        ''' <summary>
        ''' The found Picture! Nothing if none
        ''' </summary>
        Dim img As Image

        ''' <summary>
        ''' album in ID3Tag
        ''' </summary>
        Dim Album As String

        ''' <summary>
        ''' Artist in ID3Tag 
        ''' </summary>
        Dim Artist As String

        ''' <summary>
        ''' ID in ID3Tag
        ''' </summary>
        Dim ID As String

        ''' <summary>
        ''' Will just  be used for RightClick lookup
        ''' </summary>
        Dim Title As String

    End Structure

End Interface
