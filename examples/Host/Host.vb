' The example host: loads add-in DLLs the way the transcoder host does and calls them.
Module Host

    ''' <summary>
    ''' Given to each add-in's Initialize by the process command; whatever feedback an add-in sends
    ''' is printed to standard output.
    ''' </summary>
    Class ConsoleHost
        Implements IHost

        Public Sub ShowFeedback(ByVal strFeedback As String) Implements IHost.ShowFeedback
            Console.WriteLine("feedback: " & strFeedback)
        End Sub
    End Class

    ''' <summary>
    ''' Dispatches on the first argument and returns 0 on success, or 2 when no arguments or an
    ''' unknown command are given. Each command reads its operands by fixed position in args.
    ''' </summary>
    Function Main(ByVal args() As String) As Integer
        If args.Length = 0 Then
            Console.WriteLine("usage: Host info|process|config|about ADDIN.dll ... | decode SOURCE DESTINATION.wav | play FILE ... | cover COVERART.dll ARTIST ALBUM IMAGE.jpg | tags FILE [field=value ...] | text LANGUAGE.dll KEY | kernel | update")
            Return 2
        End If
        Select Case args(0)
            Case "info"
                For Each addin As Object In LoadAddIns(args(1))
                    Info(addin)
                Next
            Case "process"
                For Each addin As Object In LoadAddIns(args(1))
                    ' addin is typed Object, so its members are resolved by name at run time.
                    addin.Initialize(New ConsoleHost)
                    addin.strSourceFile = args(2)
                    addin.strDestinationFile = args(3)
                    ' Tag fields are set only for post-processing add-ins and only when artist,
                    ' album, title, track and year are all given, i.e. at least nine arguments.
                    If TypeOf addin Is IPostPlugin AndAlso args.Length >= 9 Then
                        addin._Artist = args(4)
                        addin._Album = args(5)
                        addin._Title = args(6)
                        addin._Track = args(7)
                        addin._Year = args(8)
                    End If
                    Console.WriteLine(addin.processFile())
                Next
            Case "config"
                Dim addins As List(Of Object) = LoadAddIns(args(1))
                If addins.Count = 0 Then
                    ' A settings dialog whose add-in class is not here: its public form config.
                    For Each t As Type In Assembly.LoadFrom(args(1)).GetExportedTypes()
                        ' Each exported Form type named config is shown non-modally; RunOpenForms
                        ' below keeps it running.
                        If t.Name = "config" AndAlso GetType(Form).IsAssignableFrom(t) Then CType(Activator.CreateInstance(t), Form).Show()
                    Next
                End If
                For Each addin As Object In addins
                    addin.ShowConfig()
                Next
                ' ShowConfig and the fallback above both open windows without blocking, so this
                ' keeps the process handling them until every one is closed.
                RunOpenForms()
            Case "about"
                For Each addin As Object In LoadAddIns(args(1))
                    addin.About()
                Next
            Case "decode"
                Dim dec As New gx_decoder.Decoder With {.srcFile = args(1), .desFile = args(2)}
                ' Each progress value is printed as it is raised, before processFile's result.
                AddHandler dec.fProgress, Sub(p) Console.WriteLine("progress: " & p)
                Console.WriteLine(dec.processFile())
            Case "play"
                Dim pl As New addins.mini_player.player
                ' Find searches child controls recursively for the list by name; the file
                ' arguments are added in order.
                Dim lv As ListView = CType(pl.Controls.Find("lvFiles", True)(0), ListView)
                For i As Integer = 1 To args.Length - 1
                    lv.Items.Add(args(i))
                Next
                ' The first file is selected before the player runs, so at least one file argument
                ' is expected.
                lv.Items(0).Selected = True
                Application.Run(pl)
            Case "text"
                For Each addin As Object In LoadAddIns(args(1))
                    Info(addin)
                    ' The cast requires ILanguage; a Nothing result is reported as no text for the
                    ' key.
                    Dim text As String = CType(addin, ILanguage).GetResource(args(2))
                    Console.WriteLine(If(text Is Nothing, "no text for " & args(2), args(2) & ": " & text))
                Next
            Case "kernel"
                Dim k As gxKernelBox.Kernel.KernelInterface = (New gxKernelBox.Kernel).GetKernelInfo()
                ' Every public field of the returned kernel info is printed by reflection as name:
                ' value.
                For Each f As FieldInfo In k.GetType().GetFields()
                    Console.WriteLine(f.Name & ": " & Convert.ToString(f.GetValue(k)))
                Next
            Case "cover"
                For Each addin As Object In LoadAddIns(args(1))
                    ' Each add-in gets a fresh AlbumInfo with only artist and album set, and the
                    ' returned one carries the image.
                    Dim ai As New ICoverArt.AlbumInfo With {.Artist = args(2), .Album = args(3)}
                    ai = addin.GetAlbumArt(ai)
                    If ai.img Is Nothing Then
                        Console.WriteLine("no cover found for " & args(2) & " - " & args(3))
                    Else
                        ' The image is written as JPEG whatever extension the target path has.
                        ai.img.Save(args(4), Drawing.Imaging.ImageFormat.Jpeg)
                        Console.WriteLine("saved " & args(4) & " (" & ai.Artist & " - " & ai.Album & ")")
                    End If
                Next
            Case "tags"
                Dim t As New gx_postTagger.cTag
                t.readTag(args(1))
                If args.Length > 2 Then
                    ' sTag is boxed once so that FieldInfo.SetValue changes this box rather than a
                    ' temporary copy; the box is assigned back afterwards.
                    Dim tag As ValueType = t.sTag
                    For Each a As String In args.Skip(2)
                        ' Only the first "=" splits, so title=a=b sets title to "a=b"; field names
                        ' match case-insensitively.
                        Dim kv() As String = a.Split(New Char() {"="c}, 2)
                        tag.GetType().GetField(kv(0), BindingFlags.IgnoreCase Or BindingFlags.Public Or BindingFlags.Instance).SetValue(tag, kv(1))
                    Next
                    t.sTag = tag
                    Console.WriteLine("saveTag: " & t.saveTag(args(1)))
                    ' The tag is read again so the printout shows what was saved.
                    t.readTag(args(1))
                End If
                For Each f As FieldInfo In t.sTag.GetType().GetFields()
                    Console.WriteLine(f.Name & ": " & Convert.ToString(f.GetValue(t.sTag)))
                Next
            Case "update"
                Call New gx_UpdateEngine.UpdateEngine().Show()
                RunOpenForms()
            Case Else
                Console.WriteLine("unknown command: " & args(0))
                Return 2
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' Every class of the DLL that implements one of the add-in interfaces, created.
    ''' </summary>
    Function LoadAddIns(ByVal strFile As String) As List(Of Object)
        Dim addins As New List(Of Object)
        ' GetFullPath resolves a relative DLL path against the current directory before loading.
        For Each t As Type In Assembly.LoadFrom(IO.Path.GetFullPath(strFile)).GetTypes()
            ' Each concrete class that implements any of the five interfaces is created with its
            ' parameterless constructor, so one DLL can yield several add-ins.
            If t.IsClass AndAlso Not t.IsAbstract AndAlso (GetType(IPlugin).IsAssignableFrom(t) OrElse GetType(IPrePlugin).IsAssignableFrom(t) _
                OrElse GetType(IPostPlugin).IsAssignableFrom(t) OrElse GetType(ICoverArt).IsAssignableFrom(t) OrElse GetType(ILanguage).IsAssignableFrom(t)) Then
                addins.Add(Activator.CreateInstance(t))
            End If
        Next
        Return addins
    End Function

    Sub Info(ByVal addin As Object)
        Console.WriteLine("class: " & addin.GetType().FullName)
        If TypeOf addin Is ICoverArt Then
            Console.WriteLine("interface: ICoverArt" & vbLf & "provider: " & addin.GetProvider())
        ElseIf TypeOf addin Is ILanguage Then
            Dim li As ILanguage.lanInfo = CType(addin, ILanguage).GetLanguageInfo()
            Console.WriteLine("interface: ILanguage" & vbLf & "language: " & li.Language & vbLf & "code: " & li.Code & vbLf & "native: " & li.nLanguage & vbLf & "author: " & li.Author)
        Else
            ' ICoverArt and ILanguage are checked first; anything else is reported as IPlugin or
            ' IPrePlugin, otherwise IPostPlugin, and must expose Name, TypeOfAddIn, GetSuffix and
            ' GetFormatLong.
            Console.WriteLine("interface: " & If(TypeOf addin Is IPlugin, "IPlugin", If(TypeOf addin Is IPrePlugin, "IPrePlugin", "IPostPlugin")))
            Console.WriteLine("name: " & addin.Name & vbLf & "type: " & addin.TypeOfAddIn() & vbLf & "suffix: " & addin.GetSuffix() & vbLf & "format: " & addin.GetFormatLong())
        End If
    End Sub

    ''' <summary>
    ''' Runs the windows that a call left open until the last one is closed.
    ''' </summary>
    Sub RunOpenForms()
        While Application.OpenForms.Count > 0
            ' Run returns when this form closes, and a closed form leaves OpenForms, so index 0 is
            ' always the next window still open.
            Application.Run(Application.OpenForms(0))
        End While
    End Sub

End Module
