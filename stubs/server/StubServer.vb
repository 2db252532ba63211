' Stand-in for the web services that the add-ins call and that cannot be had here: Last.fm's
' album.getinfo and its cover images (ws.audioscrobbler.com), LyricWiki's SOAP server
' (lyrics.wikia.com/server.php) and the update server (updates.example). A small HTTP server that the
' runs use as their HTTP proxy (StubServer.exe PORT); it answers from its data files in server\ next
' to the program: albums.xml, covers\, lyrics.xml and updates\.
Imports System.IO
Imports System.Net
Imports System.Xml.Linq
Imports <xmlns:SOAP-ENV="http://schemas.xmlsoap.org/soap/envelope/">
Imports <xmlns:xsi="http://www.w3.org/2001/XMLSchema-instance">
Imports <xmlns:tns="urn:LyricWiki">

Module StubServer

    ReadOnly Data As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "server")

    Sub Main(ByVal args() As String)
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://*:" & args(0) & "/")
        listener.Start()
        While True
            Dim ctx As HttpListenerContext = listener.GetContext()
            Try
                Answer(ctx)
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
                ctx.Response.StatusCode = 500
            End Try
            ctx.Response.Close()
        End While
    End Sub

    ''' <summary>
    ''' A proxy request's RawUrl holds the whole URL; the host names the service.
    ''' </summary>
    Sub Answer(ByVal ctx As HttpListenerContext)
        Dim url As Uri = If(Uri.IsWellFormedUriString(ctx.Request.RawUrl, UriKind.Absolute), New Uri(ctx.Request.RawUrl), ctx.Request.Url)
        Select Case url.Host
            Case "ws.audioscrobbler.com"
                If url.AbsolutePath.StartsWith("/covers/") Then
                    SendFile(ctx, Path.Combine(Data, "covers", Path.GetFileName(url.AbsolutePath)))
                Else
                    Dim q = Web.HttpUtility.ParseQueryString(url.Query)
                    ' Only method, artist and album are read, and any api_key or other parameter
                    ' is ignored; Last.fm's album.getinfo instead rejects a call that lacks a
                    ' valid api_key.
                    Send(ctx, LastFm(q("method"), q("artist"), q("album")))
                End If
            Case "lyrics.wikia.com"
                Send(ctx, LyricWiki(XDocument.Load(ctx.Request.InputStream)))
            Case "updates.example"
                SendFile(ctx, Path.Combine(Data, "updates", Uri.UnescapeDataString(url.AbsolutePath.TrimStart("/"c))))
            Case Else
                ctx.Response.StatusCode = 404
        End Select
    End Sub

    Function Same(ByVal a As String, ByVal b As String) As Boolean
        Return String.Equals(a, b, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Last.fm's album.getinfo: the album with its four cover sizes, or Last.fm's error answer.
    ''' </summary>
    Function LastFm(ByVal method As String, ByVal artist As String, ByVal album As String) As XDocument
        If Not Same(method, "album.getinfo") Then
            Return <?xml version="1.0" encoding="utf-8"?><lfm status="failed"><error code="3">Invalid Method - No method with that name in this package</error></lfm>
        End If
        Dim found As XElement = XDocument.Load(Path.Combine(Data, "albums.xml")).Root.Elements("album").FirstOrDefault(Function(a) Same(a.@artist, artist) AndAlso Same(a.@name, album))
        If found Is Nothing Then
            Return <?xml version="1.0" encoding="utf-8"?><lfm status="failed"><error code="6">Album not found</error></lfm>
        End If
        ' Here all four image sizes get one and the same URL, while Last.fm gives each size its
        ' own image.
        Dim cover As String = "http://ws.audioscrobbler.com/covers/" & found.@cover
        Return <?xml version="1.0" encoding="utf-8"?>
               <lfm status="ok">
                   <album>
                       <name><%= found.@name %></name>
                       <artist><%= found.@artist %></artist>
                       <image size="small"><%= cover %></image>
                       <image size="medium"><%= cover %></image>
                       <image size="large"><%= cover %></image>
                       <image size="extralarge"><%= cover %></image>
                   </album>
               </lfm>
    End Function

    ''' <summary>
    ''' LyricWiki's rpc/encoded SOAP calls checkSongExists and getSong, answered from the lyrics list.
    ''' </summary>
    Function LyricWiki(ByVal request As XDocument) As XDocument
        Dim op As XElement = request.Root.<SOAP-ENV:Body>.Elements().First()
        Dim artist As String = op.Elements().FirstOrDefault(Function(e) e.Name.LocalName = "artist")?.Value
        Dim song As String = op.Elements().FirstOrDefault(Function(e) e.Name.LocalName = "song")?.Value
        Dim found As XElement = XDocument.Load(Path.Combine(Data, "lyrics.xml")).Root.Elements("song").FirstOrDefault(Function(s) Same(s.@artist, artist) AndAlso Same(s.@title, song))
        Dim result As XElement
        Select Case op.Name.LocalName
            Case "checkSongExists"
                result = <tns:checkSongExistsResponse><return xsi:type="xsd:boolean"><%= If(found Is Nothing, "false", "true") %></return></tns:checkSongExistsResponse>
            Case "getSong"
                result = <tns:getSongResponse>
                             <return xsi:type="tns:LyricsResult">
                                 <artist xsi:type="xsd:string"><%= artist %></artist>
                                 <song xsi:type="xsd:string"><%= song %></song>
                                 <lyrics xsi:type="xsd:string"><%= If(found Is Nothing, "Not found", found.Value) %></lyrics>
                             </return>
                         </tns:getSongResponse>
            Case Else
                result = <SOAP-ENV:Fault><faultcode>SOAP-ENV:Client</faultcode><faultstring>Operation '<%= op.Name.LocalName %>' is not defined in the WSDL for this service</faultstring></SOAP-ENV:Fault>
        End Select
        Return <?xml version="1.0" encoding="utf-8"?>
               <SOAP-ENV:Envelope xmlns:xsd="http://www.w3.org/2001/XMLSchema" SOAP-ENV:encodingStyle="http://schemas.xmlsoap.org/soap/encoding/">
                   <SOAP-ENV:Body><%= result %></SOAP-ENV:Body>
               </SOAP-ENV:Envelope>
    End Function

    Sub Send(ByVal ctx As HttpListenerContext, ByVal doc As XDocument)
        ctx.Response.ContentType = "text/xml; charset=utf-8"
        Using w As New StreamWriter(ctx.Response.OutputStream, New Text.UTF8Encoding(False))
            doc.Save(w)
        End Using
    End Sub

    Sub SendFile(ByVal ctx As HttpListenerContext, ByVal file As String)
        If Not IO.File.Exists(file) Then
            ctx.Response.StatusCode = 404
            Return
        End If
        Dim bytes() As Byte = IO.File.ReadAllBytes(file)
        ctx.Response.ContentLength64 = bytes.Length
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
    End Sub

End Module
