' The types that the LyricWiki SOAP client (LyricWiki.vb) uses besides itself: the rpc/encoded
' result types of urn:LyricWiki, and one Completed event handler and its arguments per operation.
Imports System.Xml.Serialization

Namespace com.wikia.lyrics

    ''' <summary>
    ''' SoapType places this class's SOAP-encoded type in the urn:LyricWiki namespace, and with no
    ''' TypeName given the encoded type name is the class name, so it must match the service's type
    ''' name exactly for XmlSerializer to map a response onto it.
    ''' </summary>
    <SoapType([Namespace]:="urn:LyricWiki")>
    Public Class LyricsResult
        ''' <summary>
        ''' XmlSerializer fills public fields from the element of the same name; if the response
        ''' leaves that element out, the field keeps its default of Nothing, so callers should check
        ''' it before use.
        ''' </summary>
        Public lyrics As String
    End Class

    ''' <summary>
    ''' Uses the same namespace mapping as LyricsResult, so renaming the class also changes the
    ''' encoded type name the serializer expects from the service.
    ''' </summary>
    <SoapType([Namespace]:="urn:LyricWiki")>
    Public Class SongResult
    End Class

    ''' <summary>
    ''' Also bound to urn:LyricWiki by name, so the class name is part of the wire format and cannot
    ''' be changed on its own.
    ''' </summary>
    <SoapType([Namespace]:="urn:LyricWiki")>
    Public Class SOTDResult
    End Class

    ''' <summary>
    ''' Each operation gets its own delegate with the usual (sender, e) shape, so a handler attached
    ''' to one operation's Completed event is typed to that operation's arguments.
    ''' </summary>
    Public Delegate Sub checkSongExistsCompletedEventHandler(ByVal sender As Object, ByVal e As checkSongExistsCompletedEventArgs)

    ''' <summary>
    ''' Error, Cancelled and UserState come from AsyncCompletedEventArgs; a handler should check
    ''' Error and Cancelled before it acts on the finished call.
    ''' </summary>
    Public Class checkSongExistsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        ''' <summary>
        ''' Friend, so only code in this assembly can build these arguments; handlers elsewhere
        ''' receive them but cannot create them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base takes exception, cancelled and userState in that order, and its
            ' RaiseExceptionIfNecessary throws when Error is set or when the call was cancelled.
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    Public Delegate Sub searchArtistsCompletedEventHandler(ByVal sender As Object, ByVal e As searchArtistsCompletedEventArgs)

    Public Class searchArtistsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        ''' <summary>
        ''' userState goes straight to the base, so whatever object the caller attached is what
        ''' UserState returns in the handler; this lets one handler tell apart overlapping searches.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    Public Delegate Sub searchAlbumsCompletedEventHandler(ByVal sender As Object, ByVal e As searchAlbumsCompletedEventArgs)

    Public Class searchAlbumsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    Public Delegate Sub searchSongsCompletedEventHandler(ByVal sender As Object, ByVal e As searchSongsCompletedEventArgs)

    ''' <summary>
    ''' Same shape as the other operations' arguments; only the type differs, which keeps each
    ''' Completed event distinct at compile time.
    ''' </summary>
    Public Class searchSongsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    Public Delegate Sub getSOTDCompletedEventHandler(ByVal sender As Object, ByVal e As getSOTDCompletedEventArgs)

    Public Class getSOTDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    Public Delegate Sub getSongCompletedEventHandler(ByVal sender As Object, ByVal e As getSongCompletedEventArgs)

    Public Class getSongCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        ''' <summary>
        ''' A cancelled call still passes through here with cancelled True, so a handler is called
        ''' for it as well and must not assume success.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    Public Delegate Sub getSongResultCompletedEventHandler(ByVal sender As Object, ByVal e As getSongResultCompletedEventArgs)

    Public Class getSongResultCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    Public Delegate Sub getArtistCompletedEventHandler(ByVal sender As Object, ByVal e As getArtistCompletedEventArgs)

    Public Class getArtistCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    Public Delegate Sub getAlbumCompletedEventHandler(ByVal sender As Object, ByVal e As getAlbumCompletedEventArgs)

    Public Class getAlbumCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    Public Delegate Sub getHometownCompletedEventHandler(ByVal sender As Object, ByVal e As getHometownCompletedEventArgs)

    ''' <summary>
    ''' Like the other argument classes, this one adds no members of its own, so a handler reads
    ''' only what AsyncCompletedEventArgs provides.
    ''' </summary>
    Public Class getHometownCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    Public Delegate Sub getTopSongsCompletedEventHandler(ByVal sender As Object, ByVal e As getTopSongsCompletedEventArgs)

    Public Class getTopSongsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    Public Delegate Sub postArtistCompletedEventHandler(ByVal sender As Object, ByVal e As postArtistCompletedEventArgs)

    Public Class postArtistCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passing exception on to the base is what makes a failed post visible: Error is the
            ' handler's only way to learn that the call failed.
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    Public Delegate Sub postAlbumCompletedEventHandler(ByVal sender As Object, ByVal e As postAlbumCompletedEventArgs)

    Public Class postAlbumCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    Public Delegate Sub postSongCompletedEventHandler(ByVal sender As Object, ByVal e As postSongCompletedEventArgs)

    Public Class postSongCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

    Public Delegate Sub postSong_flagsCompletedEventHandler(ByVal sender As Object, ByVal e As postSong_flagsCompletedEventArgs)

    Public Class postSong_flagsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        ''' <summary>
        ''' The last operation follows the same pattern, so a new operation added to the client
        ''' needs its own delegate and argument class made in the same way.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
        End Sub
    End Class

End Namespace
