Imports System.Drawing

''' <summary>
''' Contract for lyrics lookups. The lookup method is named GetAlbumArt and is part of the compiled
''' contract, so renaming it breaks every built add-in. LyricsInfo is passed ByVal, so results come
''' back only through the return value, and only when new lyrics were found. GetProvider returns
''' "none" for self-contained add-ins.
''' </summary>
Public Interface ILyrics

    ''' <summary>
    ''' look for fitting Lyrics
    ''' </summary>
    ''' <param name="_LI">LyricsInfos</param>
    ''' <returns>LyricsInfos</returns>
    ''' <remarks>Only Return LyricsInfos if new Lyrics are Found!</remarks>
    Function GetAlbumArt(ByVal _LI As LyricsInfo) As LyricsInfo

    ''' <summary>
    ''' returns the Provider
    ''' </summary>
    ''' <returns>a string with provider name or »none« for full self contained adds-ins</returns>
    Function GetProvider() As String

    ''' <summary>
    ''' Will be executed anytime the Userstarts your Addin
    ''' </summary>
    Sub About()

    ''' <summary>
    ''' Lyricsinfosstruture
    ''' </summary>
    ''' <remarks>readonly bt for full selfcontained or Search Provider, writeable us ReadProvider</remarks>
    Structure LyricsInfo

        ''' <summary>
        ''' small pice of Provide image (usaly logo of search engine/site that is used)
        ''' </summary>
        Dim img As Image


        ''' <summary>
        ''' Textual Reprentation of the Lyrics
        ''' </summary>
        Dim Lyrics As String

        ''' <summary>
        ''' Artist for serch
        ''' </summary>
        Dim Artist As String

        ''' <summary>
        ''' Album for Search
        ''' </summary>
        Dim Album As String

        ''' <summary>
        ''' Title for Search
        ''' </summary>
        Dim Title As String

        ''' <summary>
        ''' Id ondetermind but to be used
        ''' </summary>
        Dim ID As String

        ''' <summary>
        ''' SongWriter 
        ''' </summary>
        Dim SongWriter As String


    End Structure
End Interface
