' Wraps a SOAP RPC service in the urn:LyricWiki namespace so each remote operation can be called
' as a blocking function or started asynchronously with completion reported through an event. On
' the blocking path, a method packs its inputs into an Object array in wire order and calls the
' inherited Invoke. Invoke returns an Object array whose element 0 is the return value, followed
' by the ByRef outputs in signature order, and the method copies these back into the caller's
' variables. On the asynchronous path, a per-operation callback is cached on first use and handed
' to InvokeAsync, and a private handler wraps the completion data into operation-specific event
' args and raises the matching event. The endpoint comes from application settings, and the
' shadowing Url and UseDefaultCredentials properties share one flag that decides whether default
' credentials are switched off when the endpoint moves away from localhost.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.wikia.lyrics
    
    ''' <summary>
    ''' All traffic goes through the inherited Invoke and InvokeAsync, which read this instance's
    ''' Url and credential settings at call time. An instance also holds per-operation callbacks and
    ''' event subscriptions, so any code sharing one instance shares all of that state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="LyricWikiBinding", [Namespace]:="urn:LyricWiki")>  _
    Public Class LyricWiki
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these delegates starts as Nothing and is created by the first Async call for its
        ''' operation, then reused for every later call. An instance therefore allocates at most one
        ''' callback per operation, and each callback points at the matching On...OperationCompleted
        ''' handler.
        ''' </summary>
        Private checkSongExistsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private searchArtistsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private searchAlbumsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private searchSongsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getSOTDOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getSongOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getSongResultOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getArtistOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getAlbumOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getHometownOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getTopSongsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private postArtistOperationCompleted As System.Threading.SendOrPostCallback
        
        Private postAlbumOperationCompleted As System.Threading.SendOrPostCallback
        
        Private postSongOperationCompleted As System.Threading.SendOrPostCallback
        
        Private postSong_flagsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes True whenever UseDefaultCredentials is set through the shadowing property, and
        ''' also when the constructor finds a non-local endpoint. While it is False, the Url setter
        ''' may turn default credentials off as the endpoint leaves localhost.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' Base defaults are set up before the URL is assigned, so the shadowing Url setter
            ' below can already read MyBase.Url and MyBase.UseDefaultCredentials.
            MyBase.New
            ' Assigns through Me.Url, not MyBase.Url, so the same local-to-remote credential rule
            ' in the shadowing setter applies to the configured value as to any later change.
            Me.Url = Global.gx_postTagger.My.MySettings.Default.gx_postTagger_com_wikia_lyrics_LyricWiki
            ' For example, a settings URL with host localhost and port 8080 counts as local. Host
            ' localhost with no port (80 for http) does not, because the port must be 1024 or
            ' above.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting the property this way also sets the flag to True, and the next statement
                ' immediately resets it. If the two statements were swapped, the flag would stay
                ' True and default credentials would stick after Url moves to a remote host.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With a non-local endpoint, the flag is True from the start, so later Url changes
                ' never touch UseDefaultCredentials. It stays at the base default unless a caller
                ' sets it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property instead of overriding it, so only code holding a
        ''' LyricWiki-typed reference runs this setter. Assigning Url through a
        ''' SoapHttpClientProtocol reference skips the credential rule entirely.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old URL is local, credentials were only
                ' turned on implicitly, and the new URL is not local. Example: constructed for
                ' localhost:8080 (credentials on, flag False), then Url is set to a remote host,
                ' so credentials go off. Moving between two localhost ports, or moving after a
                ' caller set UseDefaultCredentials, changes nothing. Both URLs are parsed by
                ' System.Uri here, so a malformed or relative value throws before it is stored.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. Going through
                    ' Me.UseDefaultCredentials would mark the change as explicit and stop the rule
                    ' from applying again.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new value is stored only after the check, because the check has to see the
                ' previous URL through MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also shadowed, so the flag is only maintained when this property is set through a
        ''' LyricWiki-typed reference.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Marks the choice as explicit even when the value equals the current one. From
                ' then on the Url setter leaves credentials alone for the rest of the instance's
                ' life.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event checkSongExistsCompleted As checkSongExistsCompletedEventHandler
        
        '''<remarks/>
        Public Event searchArtistsCompleted As searchArtistsCompletedEventHandler
        
        '''<remarks/>
        Public Event searchAlbumsCompleted As searchAlbumsCompletedEventHandler
        
        '''<remarks/>
        Public Event searchSongsCompleted As searchSongsCompletedEventHandler
        
        '''<remarks/>
        Public Event getSOTDCompleted As getSOTDCompletedEventHandler
        
        '''<remarks/>
        Public Event getSongCompleted As getSongCompletedEventHandler
        
        '''<remarks/>
        Public Event getSongResultCompleted As getSongResultCompletedEventHandler
        
        '''<remarks/>
        Public Event getArtistCompleted As getArtistCompletedEventHandler
        
        '''<remarks/>
        Public Event getAlbumCompleted As getAlbumCompletedEventHandler
        
        '''<remarks/>
        Public Event getHometownCompleted As getHometownCompletedEventHandler
        
        '''<remarks/>
        Public Event getTopSongsCompleted As getTopSongsCompletedEventHandler
        
        '''<remarks/>
        Public Event postArtistCompleted As postArtistCompletedEventHandler
        
        '''<remarks/>
        Public Event postAlbumCompleted As postAlbumCompletedEventHandler
        
        '''<remarks/>
        Public Event postSongCompleted As postSongCompletedEventHandler
        
        '''<remarks/>
        Public Event postSong_flagsCompleted As postSong_flagsCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#checkSongExists", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function checkSongExists(ByVal artist As String, ByVal song As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' Invoke serializes the array elements in order against the parameters of this
            ' method's signature, sends the request to Url and blocks until the response arrives.
            ' SOAP faults and transport errors surface here as exceptions, not as a return value.
            Dim results() As Object = Me.Invoke("checkSongExists", New Object() {artist, song})
            ' Option Strict Off lets CType convert whatever the deserializer produced. A missing
            ' value (Nothing) becomes False rather than raising an error.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub checkSongExistsAsync(ByVal artist As String, ByVal song As String)
            ' The short overload passes Nothing as userState, so the completed event's args carry
            ' Nothing in UserState and cannot tell concurrent calls apart.
            Me.checkSongExistsAsync(artist, song, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub checkSongExistsAsync(ByVal artist As String, ByVal song As String, ByVal userState As Object)
            ' Lazy creation of the callback. Later calls reuse the same delegate instead of
            ' allocating a new one per request.
            If (Me.checkSongExistsOperationCompleted Is Nothing) Then
                Me.checkSongExistsOperationCompleted = AddressOf Me.OncheckSongExistsOperationCompleted
            End If
            ' Returns at once while the request runs in the background. The callback is posted
            ' through the synchronization context captured when the call started, so handlers run
            ' on that context (for example, a UI thread) when one exists.
            Me.InvokeAsync("checkSongExists", New Object() {artist, song}, Me.checkSongExistsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished asynchronous call, including calls that failed or were
        ''' cancelled. The outcome is in the argument, not in an exception.
        ''' </summary>
        Private Sub OncheckSongExistsOperationCompleted(ByVal arg As Object)
            ' checkSongExistsCompletedEvent is the delegate field Visual Basic creates behind the
            ' event. With no subscribers, the result and any error are dropped silently.
            If (Not (Me.checkSongExistsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same Object array the blocking Invoke would have returned. It is
                ' passed on together with Error, Cancelled and UserState, so subscribers should
                ' check Error and Cancelled before using the result.
                RaiseEvent checkSongExistsCompleted(Me, New checkSongExistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#searchArtists", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function searchArtists(ByVal searchString As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String()
            ' A single search string is sent. If the response carries no value, results(0) is
            ' Nothing and CType passes Nothing through, so callers should test for Nothing as well
            ' as for an empty array.
            Dim results() As Object = Me.Invoke("searchArtists", New Object() {searchString})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub searchArtistsAsync(ByVal searchString As String)
            Me.searchArtistsAsync(searchString, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub searchArtistsAsync(ByVal searchString As String, ByVal userState As Object)
            If (Me.searchArtistsOperationCompleted Is Nothing) Then
                Me.searchArtistsOperationCompleted = AddressOf Me.OnsearchArtistsOperationCompleted
            End If
            ' Uses the same argument array in the same order as the blocking searchArtists, so
            ' both paths put the same request on the wire.
            Me.InvokeAsync("searchArtists", New Object() {searchString}, Me.searchArtistsOperationCompleted, userState)
        End Sub
        
        Private Sub OnsearchArtistsOperationCompleted(ByVal arg As Object)
            If (Not (Me.searchArtistsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent searchArtistsCompleted(Me, New searchArtistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#searchAlbums", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function searchAlbums(ByVal artist As String, ByVal album As String, ByVal year As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> String()
            ' year travels as an Integer element alongside the two strings. Element positions in
            ' this array must match the parameter order of the signature.
            Dim results() As Object = Me.Invoke("searchAlbums", New Object() {artist, album, year})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub searchAlbumsAsync(ByVal artist As String, ByVal album As String, ByVal year As Integer)
            Me.searchAlbumsAsync(artist, album, year, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub searchAlbumsAsync(ByVal artist As String, ByVal album As String, ByVal year As Integer, ByVal userState As Object)
            If (Me.searchAlbumsOperationCompleted Is Nothing) Then
                Me.searchAlbumsOperationCompleted = AddressOf Me.OnsearchAlbumsOperationCompleted
            End If
            ' The Integer year is boxed into the Object array. The asynchronous overloads take
            ' every argument ByVal, so nothing is written back to the caller.
            Me.InvokeAsync("searchAlbums", New Object() {artist, album, year}, Me.searchAlbumsOperationCompleted, userState)
        End Sub
        
        Private Sub OnsearchAlbumsOperationCompleted(ByVal arg As Object)
            If (Not (Me.searchAlbumsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent searchAlbumsCompleted(Me, New searchAlbumsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#searchSongs", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function searchSongs(ByVal artist As String, ByVal song As String) As <System.Xml.Serialization.SoapElementAttribute("return")> SongResult
            ' The response element is deserialized into a SongResult object using its SOAP type
            ' mapping. The cast fails if the service answers with a different type.
            Dim results() As Object = Me.Invoke("searchSongs", New Object() {artist, song})
            Return CType(results(0),SongResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub searchSongsAsync(ByVal artist As String, ByVal song As String)
            Me.searchSongsAsync(artist, song, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub searchSongsAsync(ByVal artist As String, ByVal song As String, ByVal userState As Object)
            If (Me.searchSongsOperationCompleted Is Nothing) Then
                Me.searchSongsOperationCompleted = AddressOf Me.OnsearchSongsOperationCompleted
            End If
            Me.InvokeAsync("searchSongs", New Object() {artist, song}, Me.searchSongsOperationCompleted, userState)
        End Sub
        
        Private Sub OnsearchSongsOperationCompleted(ByVal arg As Object)
            If (Not (Me.searchSongsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers get the SongResult through searchSongsCompletedEventArgs, built from
                ' the raw Results array.
                RaiseEvent searchSongsCompleted(Me, New searchSongsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#getSOTD", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function getSOTD() As <System.Xml.Serialization.SoapElementAttribute("return")> SOTDResult
            ' New Object(-1) {} is a zero-length array: a Visual Basic array bound is the upper
            ' index, so -1 gives no elements and getSOTD sends no parameters.
            Dim results() As Object = Me.Invoke("getSOTD", New Object(-1) {})
            Return CType(results(0),SOTDResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getSOTDAsync()
            Me.getSOTDAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getSOTDAsync(ByVal userState As Object)
            If (Me.getSOTDOperationCompleted Is Nothing) Then
                Me.getSOTDOperationCompleted = AddressOf Me.OngetSOTDOperationCompleted
            End If
            ' Sends the same empty parameter array as the blocking call. userState is the only
            ' input that reaches the completed event.
            Me.InvokeAsync("getSOTD", New Object(-1) {}, Me.getSOTDOperationCompleted, userState)
        End Sub
        
        Private Sub OngetSOTDOperationCompleted(ByVal arg As Object)
            If (Not (Me.getSOTDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getSOTDCompleted(Me, New getSOTDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#getSong", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function getSong(ByVal artist As String, ByVal song As String) As <System.Xml.Serialization.SoapElementAttribute("return")> LyricsResult
            ' Sends artist and song and reads a LyricsResult from the element named return.
            Dim results() As Object = Me.Invoke("getSong", New Object() {artist, song})
            Return CType(results(0),LyricsResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getSongAsync(ByVal artist As String, ByVal song As String)
            Me.getSongAsync(artist, song, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getSongAsync(ByVal artist As String, ByVal song As String, ByVal userState As Object)
            If (Me.getSongOperationCompleted Is Nothing) Then
                Me.getSongOperationCompleted = AddressOf Me.OngetSongOperationCompleted
            End If
            Me.InvokeAsync("getSong", New Object() {artist, song}, Me.getSongOperationCompleted, userState)
        End Sub
        
        Private Sub OngetSongOperationCompleted(ByVal arg As Object)
            If (Not (Me.getSongCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getSongCompleted(Me, New getSongCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#getSongResult", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function getSongResult(ByVal artist As String, ByVal song As String) As <System.Xml.Serialization.SoapElementAttribute("songResult")> LyricsResult
            ' Takes the same inputs as getSong and returns the same type. The difference is the
            ' operation name and the return element name, songResult, which the serializer uses to
            ' find the value in the response.
            Dim results() As Object = Me.Invoke("getSongResult", New Object() {artist, song})
            Return CType(results(0),LyricsResult)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getSongResultAsync(ByVal artist As String, ByVal song As String)
            Me.getSongResultAsync(artist, song, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getSongResultAsync(ByVal artist As String, ByVal song As String, ByVal userState As Object)
            If (Me.getSongResultOperationCompleted Is Nothing) Then
                Me.getSongResultOperationCompleted = AddressOf Me.OngetSongResultOperationCompleted
            End If
            Me.InvokeAsync("getSongResult", New Object() {artist, song}, Me.getSongResultOperationCompleted, userState)
        End Sub
        
        Private Sub OngetSongResultOperationCompleted(ByVal arg As Object)
            If (Not (Me.getSongResultCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getSongResultCompleted(Me, New getSongResultCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#getArtist", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function getArtist(ByRef artist As String) As <System.Xml.Serialization.SoapElementAttribute("albums")> String()
            ' artist is ByRef because the service returns an artist value as well. The same
            ' variable supplies the input and receives the output.
            Dim results() As Object = Me.Invoke("getArtist", New Object() {artist})
            ' Overwrites the caller's artist variable with the value at index 1 of the response,
            ' so the string passed in may differ after the call.
            artist = CType(results(1),String)
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub getArtistAsync(ByVal artist As String)
            Me.getArtistAsync(artist, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getArtistAsync(ByVal artist As String, ByVal userState As Object)
            If (Me.getArtistOperationCompleted Is Nothing) Then
                Me.getArtistOperationCompleted = AddressOf Me.OngetArtistOperationCompleted
            End If
            ' The asynchronous overload takes artist ByVal. The returned artist value is not
            ' written back anywhere here and only reaches subscribers through the Results array in
            ' the event args.
            Me.InvokeAsync("getArtist", New Object() {artist}, Me.getArtistOperationCompleted, userState)
        End Sub
        
        Private Sub OngetArtistOperationCompleted(ByVal arg As Object)
            If (Not (Me.getArtistCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getArtistCompleted(Me, New getArtistCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#getAlbum", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function getAlbum(ByRef artist As String, ByRef album As String, ByRef year As Integer, ByRef imgUrl As String, ByRef url As String, ByRef songs As String()) As <System.Xml.Serialization.SoapElementAttribute("amazonLink")> String
            ' Only artist, album and year are sent. imgUrl, url and songs are output-only, so
            ' whatever values the caller passes in for them are ignored.
            Dim results() As Object = Me.Invoke("getAlbum", New Object() {artist, album, year})
            ' Response positions map as follows: 0 is the return string, 1 artist, 2 album, 3
            ' year, 4 imgUrl, 5 url, 6 songs. Reordering the ByRef parameters in the signature
            ' requires keeping these indexes in step.
            artist = CType(results(1),String)
            album = CType(results(2),String)
            ' Under Option Strict Off, a missing year (Nothing) converts to 0 here instead of
            ' throwing.
            year = CType(results(3),Integer)
            imgUrl = CType(results(4),String)
            url = CType(results(5),String)
            songs = CType(results(6),String())
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getAlbumAsync(ByVal artist As String, ByVal album As String, ByVal year As Integer)
            Me.getAlbumAsync(artist, album, year, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getAlbumAsync(ByVal artist As String, ByVal album As String, ByVal year As Integer, ByVal userState As Object)
            If (Me.getAlbumOperationCompleted Is Nothing) Then
                Me.getAlbumOperationCompleted = AddressOf Me.OngetAlbumOperationCompleted
            End If
            ' Sends the same three inputs as the blocking getAlbum. The six response values reach
            ' subscribers only through the event args.
            Me.InvokeAsync("getAlbum", New Object() {artist, album, year}, Me.getAlbumOperationCompleted, userState)
        End Sub
        
        Private Sub OngetAlbumOperationCompleted(ByVal arg As Object)
            If (Not (Me.getAlbumCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getAlbumCompleted(Me, New getAlbumCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#getHometown", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function getHometown(ByVal artist As String, ByRef state As String, ByRef hometown As String) As <System.Xml.Serialization.SoapElementAttribute("country")> String
            ' Only artist is sent. state and hometown are output-only ByRef parameters filled from
            ' indexes 1 and 2.
            Dim results() As Object = Me.Invoke("getHometown", New Object() {artist})
            state = CType(results(1),String)
            hometown = CType(results(2),String)
            ' Index 0 holds the element named country, which becomes the function's return value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub getHometownAsync(ByVal artist As String)
            Me.getHometownAsync(artist, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getHometownAsync(ByVal artist As String, ByVal userState As Object)
            If (Me.getHometownOperationCompleted Is Nothing) Then
                Me.getHometownOperationCompleted = AddressOf Me.OngetHometownOperationCompleted
            End If
            Me.InvokeAsync("getHometown", New Object() {artist}, Me.getHometownOperationCompleted, userState)
        End Sub
        
        Private Sub OngetHometownOperationCompleted(ByVal arg As Object)
            If (Not (Me.getHometownCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getHometownCompleted(Me, New getHometownCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#getTopSongs", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function getTopSongs(ByVal limit As String) As <System.Xml.Serialization.SoapElementAttribute("topSongs")> String()
            ' limit is sent as a String exactly as given. No numeric check is made on this side.
            Dim results() As Object = Me.Invoke("getTopSongs", New Object() {limit})
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub getTopSongsAsync(ByVal limit As String)
            Me.getTopSongsAsync(limit, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub getTopSongsAsync(ByVal limit As String, ByVal userState As Object)
            If (Me.getTopSongsOperationCompleted Is Nothing) Then
                Me.getTopSongsOperationCompleted = AddressOf Me.OngetTopSongsOperationCompleted
            End If
            Me.InvokeAsync("getTopSongs", New Object() {limit}, Me.getTopSongsOperationCompleted, userState)
        End Sub
        
        Private Sub OngetTopSongsOperationCompleted(ByVal arg As Object)
            If (Not (Me.getTopSongsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getTopSongsCompleted(Me, New getTopSongsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#postArtist", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function postArtist(ByVal overwriteIfExists As Boolean, ByRef artist As String, ByVal albums() As String, ByRef message As String) As <System.Xml.Serialization.SoapElementAttribute("dataUsed")> Boolean
            ' message is not part of the request array. It is output-only and is filled from index
            ' 2, while albums is sent and never read back.
            Dim results() As Object = Me.Invoke("postArtist", New Object() {overwriteIfExists, artist, albums})
            artist = CType(results(1),String)
            message = CType(results(2),String)
            ' The Boolean at index 0 is the element the service names dataUsed.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub postArtistAsync(ByVal overwriteIfExists As Boolean, ByVal artist As String, ByVal albums() As String)
            Me.postArtistAsync(overwriteIfExists, artist, albums, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub postArtistAsync(ByVal overwriteIfExists As Boolean, ByVal artist As String, ByVal albums() As String, ByVal userState As Object)
            If (Me.postArtistOperationCompleted Is Nothing) Then
                Me.postArtistOperationCompleted = AddressOf Me.OnpostArtistOperationCompleted
            End If
            ' overwriteIfExists comes first in the array, matching the signature order that the
            ' blocking postArtist also follows.
            Me.InvokeAsync("postArtist", New Object() {overwriteIfExists, artist, albums}, Me.postArtistOperationCompleted, userState)
        End Sub
        
        Private Sub OnpostArtistOperationCompleted(ByVal arg As Object)
            If (Not (Me.postArtistCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent postArtistCompleted(Me, New postArtistCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#postAlbum", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function postAlbum(ByVal overwriteIfExists As Boolean, ByRef artist As String, ByRef album As String, ByRef year As Integer, ByVal asin As String, ByVal songs() As String, ByRef message As String) As <System.Xml.Serialization.SoapElementAttribute("dataUsed")> Boolean
            ' All six inputs are sent. artist, album and year round-trip as ByRef values, while
            ' asin and songs go one way.
            Dim results() As Object = Me.Invoke("postAlbum", New Object() {overwriteIfExists, artist, album, year, asin, songs})
            artist = CType(results(1),String)
            album = CType(results(2),String)
            year = CType(results(3),Integer)
            ' message is at index 4 because the three round-tripped values occupy indexes 1 to 3.
            message = CType(results(4),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub postAlbumAsync(ByVal overwriteIfExists As Boolean, ByVal artist As String, ByVal album As String, ByVal year As Integer, ByVal asin As String, ByVal songs() As String)
            Me.postAlbumAsync(overwriteIfExists, artist, album, year, asin, songs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub postAlbumAsync(ByVal overwriteIfExists As Boolean, ByVal artist As String, ByVal album As String, ByVal year As Integer, ByVal asin As String, ByVal songs() As String, ByVal userState As Object)
            If (Me.postAlbumOperationCompleted Is Nothing) Then
                Me.postAlbumOperationCompleted = AddressOf Me.OnpostAlbumOperationCompleted
            End If
            ' The same six-element array as the blocking call. The adjusted artist, album, year
            ' and message arrive only in the event args.
            Me.InvokeAsync("postAlbum", New Object() {overwriteIfExists, artist, album, year, asin, songs}, Me.postAlbumOperationCompleted, userState)
        End Sub
        
        Private Sub OnpostAlbumOperationCompleted(ByVal arg As Object)
            If (Not (Me.postAlbumCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent postAlbumCompleted(Me, New postAlbumCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#postSong", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function postSong(ByVal overwriteIfExists As Boolean, ByRef artist As String, ByRef song As String, ByVal lyrics As String, ByVal language As String, ByVal onAlbums() As String, ByRef message As String) As <System.Xml.Serialization.SoapElementAttribute("dataUsed")> Boolean
            ' postSong places language before onAlbums in the request array.
            Dim results() As Object = Me.Invoke("postSong", New Object() {overwriteIfExists, artist, song, lyrics, language, onAlbums})
            artist = CType(results(1),String)
            song = CType(results(2),String)
            ' message sits at index 3, after the returned artist and song.
            message = CType(results(3),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub postSongAsync(ByVal overwriteIfExists As Boolean, ByVal artist As String, ByVal song As String, ByVal lyrics As String, ByVal language As String, ByVal onAlbums() As String)
            Me.postSongAsync(overwriteIfExists, artist, song, lyrics, language, onAlbums, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub postSongAsync(ByVal overwriteIfExists As Boolean, ByVal artist As String, ByVal song As String, ByVal lyrics As String, ByVal language As String, ByVal onAlbums() As String, ByVal userState As Object)
            If (Me.postSongOperationCompleted Is Nothing) Then
                Me.postSongOperationCompleted = AddressOf Me.OnpostSongOperationCompleted
            End If
            Me.InvokeAsync("postSong", New Object() {overwriteIfExists, artist, song, lyrics, language, onAlbums}, Me.postSongOperationCompleted, userState)
        End Sub
        
        Private Sub OnpostSongOperationCompleted(ByVal arg As Object)
            If (Not (Me.postSongCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent postSongCompleted(Me, New postSongCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:LyricWiki#postSong_flags", RequestNamespace:="urn:LyricWiki", ResponseNamespace:="urn:LyricWiki")>  _
        Public Function postSong_flags(ByVal overwriteIfExists As Boolean, ByRef artist As String, ByRef song As String, ByVal lyrics As String, ByVal onAlbums() As String, ByVal flags As String, ByVal language As String, ByRef message As String) As <System.Xml.Serialization.SoapElementAttribute("dataUsed")> Boolean
            ' The array order differs from postSong: onAlbums comes before flags and language
            ' here. When moving code between the two methods, each array must follow its own
            ' method's signature order.
            Dim results() As Object = Me.Invoke("postSong_flags", New Object() {overwriteIfExists, artist, song, lyrics, onAlbums, flags, language})
            artist = CType(results(1),String)
            song = CType(results(2),String)
            ' The output layout matches postSong: 1 artist, 2 song, 3 message, with the dataUsed
            ' Boolean at 0.
            message = CType(results(3),String)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub postSong_flagsAsync(ByVal overwriteIfExists As Boolean, ByVal artist As String, ByVal song As String, ByVal lyrics As String, ByVal onAlbums() As String, ByVal flags As String, ByVal language As String)
            Me.postSong_flagsAsync(overwriteIfExists, artist, song, lyrics, onAlbums, flags, language, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub postSong_flagsAsync(ByVal overwriteIfExists As Boolean, ByVal artist As String, ByVal song As String, ByVal lyrics As String, ByVal onAlbums() As String, ByVal flags As String, ByVal language As String, ByVal userState As Object)
            If (Me.postSong_flagsOperationCompleted Is Nothing) Then
                Me.postSong_flagsOperationCompleted = AddressOf Me.OnpostSong_flagsOperationCompleted
            End If
            ' Seven inputs are sent in the same order as postSong_flags. The returned artist, song
            ' and message reach subscribers only through the event args.
            Me.InvokeAsync("postSong_flags", New Object() {overwriteIfExists, artist, song, lyrics, onAlbums, flags, language}, Me.postSong_flagsOperationCompleted, userState)
        End Sub
        
        Private Sub OnpostSong_flagsOperationCompleted(ByVal arg As Object)
            If (Not (Me.postSong_flagsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent postSong_flagsCompleted(Me, New postSong_flagsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Delegates to the base class, which cancels the pending call started with the same
            ' userState. That call's completion handler still runs, with Cancelled set in its
            ' args.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL points at host name localhost on port 1024 or higher. The
        ''' constructor and the Url setter use this test to decide when default credentials should
        ''' follow the endpoint.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing is rejected before parsing. The empty-string test compares against the
            ' String.Empty instance by reference.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' System.Uri needs an absolute URI, so a relative or malformed value throws
            ' UriFormatException to the constructor or the Url setter that asked.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The port comes from the URI, so a URL without an explicit port gets the scheme's
            ' default (80 for http, 443 for https) and fails the test. The host is compared by
            ' name only, ignoring case, so LOCALHOST matches but a loopback IP address does not.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
