''' <summary>
''' Tests the update engine against the update folder served from bin/server: the window that lists
''' local and server versions, downloading the checked updates, a failed download, a chunked reply,
''' and an unreachable server. Both the constructor and Dispose call Reset, and xUnit builds a new
''' instance for every test, so each test starts and ends with the shipped versions and none of the
''' downloaded files. The kernel's getInfo shows what a download or a failed lookup left behind.
''' </summary>
Public Class UpdateEngineTests
    Implements IDisposable

    Sub New()
        Reset()
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Reset()
    End Sub

    ''' <summary>The local versions as shipped (INIT writes them), no downloaded files.</summary>
    Shared Sub Reset()
        Call New gx_UpdateEngine.cUpdateKernel().INIT()
        ' Encoder is created before deleting from it, because File.Delete throws when the folder
        ' is missing but not when only the file is.
        Directory.CreateDirectory(Path.Combine(BinDir, "Encoder"))
        File.Delete(Path.Combine(BinDir, "gx_mpc.dll"))
        File.Delete(Path.Combine(BinDir, "Encoder", "mppenc.exe"))
    End Sub

    <Fact>
    Sub WindowListsTheUpdatesAndUpdateDownloadsThem()
        Using f As New gx_UpdateEngine.UpdateEngine
            f.Show()
            Dim rows As List(Of ListViewItem) = CType(Ctl(f, "lvVersion"), ListView).Items.Cast(Of ListViewItem)().ToList()
            ' Sixteen distinct row texts are listed, and every row carries both a local and a
            ' server version.
            Assert.Equal(16, rows.Select(Function(r) r.Text).Distinct().Count())
            Assert.All(rows, Sub(r) Assert.True(r.SubItems(2).Text <> "" AndAlso r.SubItems(3).Text <> ""))
            Dim red As List(Of ListViewItem) = rows.Where(Function(r) r.ForeColor = Drawing.Color.Red AndAlso r.Checked).ToList()
            ' Only the MPC DLL and encoder rows are red and checked, each shown as name, local
            ' version and server version.
            Assert.Equal({"gx_mpc.dll 8.0.0.1 8.0.0.2", "mppenc.exe 1.16.0.0 1.16.1.0"}, red.Select(Function(r) r.SubItems(1).Text & " " & r.SubItems(2).Text & " " & r.SubItems(3).Text))
            CType(Ctl(f, "btnUpdate"), Button).PerformClick()
            ' Rows that were updated turn black.
            Assert.All(red, Sub(r) Assert.Equal(Drawing.Color.Black, r.ForeColor))
        End Using
        Dim served As String = Path.Combine(BinDir, "server", "updates")
        Assert.Equal(File.ReadAllBytes(Path.Combine(served, "gx_mpc.dll")), File.ReadAllBytes(Path.Combine(BinDir, "gx_mpc.dll")))
        Assert.Equal(File.ReadAllBytes(Path.Combine(served, "mppenc.exe")), File.ReadAllBytes(Path.Combine(BinDir, "Encoder", "mppenc.exe")))
        ' A new kernel reads the versions back, showing that the update stored the new versions
        ' and did not only recolour the rows.
        Dim mpc As gx_UpdateEngine.cUpdateKernel.ueFileInfo = New gx_UpdateEngine.cUpdateKernel().getInfo("MPC")
        Assert.Equal("8.0.0.2", mpc.DLLVersion)
        Assert.Equal("1.16.1.0", mpc.EncoderVersion)
    End Sub

    <Fact>
    Sub AFailedDownloadKeepsTheRowAndTheLocalVersion()
        Dim served As String = Path.Combine(BinDir, "server", "updates", "mppenc.exe")
        ' Moving the served encoder away makes only its download fail; the Finally block moves it
        ' back.
        File.Move(served, served & ".away")
        Try
            Using f As New gx_UpdateEngine.UpdateEngine
                f.Show()
                CType(Ctl(f, "btnUpdate"), Button).PerformClick()
                Dim rows As List(Of ListViewItem) = CType(Ctl(f, "lvVersion"), ListView).Items.Cast(Of ListViewItem)().ToList()
                Assert.Equal(Drawing.Color.Red, rows.First(Function(r) r.SubItems(1).Text = "mppenc.exe").ForeColor)
                ' The DLL download still succeeds and its row turns black, so one failed download
                ' does not stop the other updates.
                Assert.Equal(Drawing.Color.Black, rows.First(Function(r) r.SubItems(1).Text = "gx_mpc.dll").ForeColor)
            End Using
        Finally
            File.Move(served & ".away", served)
        End Try
        Assert.False(File.Exists(Path.Combine(BinDir, "Encoder", "mppenc.exe")))
        ' The stored encoder version stays at the shipped one.
        Assert.Equal("1.16.0.0", New gx_UpdateEngine.cUpdateKernel().getInfo("MPC").EncoderVersion)
    End Sub

    <Fact>
    Sub AReplyWithoutContentLengthIsDownloadedWhole()
        ' 5000 bytes cycling through 0 to 250, so a truncated or shifted download cannot match.
        Dim bytes As Byte() = Enumerable.Range(0, 5000).Select(Function(i) CByte(i Mod 251)).ToArray()
        Dim listener As New Net.HttpListener
        listener.Prefixes.Add("http://127.0.0.1:8091/")
        listener.Start()
        Dim proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        ' An empty WebProxy sends the request straight to the local listener instead of through
        ' any system proxy.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy()
        Try
            Dim reply As Threading.Tasks.Task = Threading.Tasks.Task.Run(
                Sub()
                    Dim ctx As Net.HttpListenerContext = listener.GetContext()
                    ' Chunked sending means the reply has no Content-Length, so the download must
                    ' read until the stream ends.
                    ctx.Response.SendChunked = True
                    ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
                    ctx.Response.Close()
                End Sub)
            Dim target As String = Scratch("chunked.dll")
            Using f As New gx_UpdateEngine.UpdateEngine
                Assert.True(f.dwlByLink("http://127.0.0.1:8091/chunked.dll", target))
            End Using
            ' Waiting on the server task also rethrows any exception it hit.
            reply.Wait()
            Assert.Equal(bytes, File.ReadAllBytes(target))
        Finally
            Net.WebRequest.DefaultWebProxy = proxy
            listener.Close()
        End Try
    End Sub

    <Fact>
    Sub UnreachableServerGivesNoLatestVersions()
        File.Delete(Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "uesetting.xml"))
        Dim proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        ' Nothing listens on port 1 of the local host, so every request through the default proxy
        ' fails.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:1/")
        Try
            Dim k As New gx_UpdateEngine.cUpdateKernel
            Assert.False(k.GetServerVersion())
            Dim mpc As gx_UpdateEngine.cUpdateKernel.ueFileInfo = k.getInfo("MPC")
            ' With no answer from the server, the local version stays and both server fields are
            ' empty strings.
            Assert.Equal("8.0.0.1", mpc.DLLVersion)
            Assert.Equal("", mpc.DLLServer)
            Assert.Equal("", mpc.EncoderServer)
        Finally
            Net.WebRequest.DefaultWebProxy = proxy
        End Try
    End Sub

End Class
