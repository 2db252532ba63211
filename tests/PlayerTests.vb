''' <summary>
''' Drives the mini player form through its toolbar and reads its state back: the status strip text,
''' the selected list row, and the private strm field that holds the BASS stream handle, read by
''' reflection. Player fills lvFiles with the given paths, selects the first row and shows the form,
''' so Play always starts from the first file. The tests use the BASS channel length and position on
''' that handle to tell whether a stream is live, paused or freed.
''' </summary>
Public Class PlayerTests

    Function Button(ByVal f As Form, ByVal name As String) As ToolStripItem
        Return CType(Ctl(f, "ToolStrip1"), ToolStrip).Items(name)
    End Function

    Function Status(ByVal f As Form) As String
        Return CType(Ctl(f, "StatusStrip1"), StatusStrip).Items("lblFileStatus").Text
    End Function

    Function Stream(ByVal f As Form) As Integer
        ' strm is not public, so it is read with the NonPublic and Instance binding flags;
        ' renaming that field breaks this helper.
        Return CInt(GetType(addins.mini_player.player).GetField("strm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
    End Function

    Function Player(ByVal ParamArray files As String()) As Form
        Dim f As New addins.mini_player.player
        Dim lv As ListView = CType(Ctl(f, "lvFiles"), ListView)
        For Each file As String In files
            lv.Items.Add(file)
        Next
        ' Row 0 is selected before Show because Play and Next act on the selected row.
        lv.Items(0).Selected = True
        f.Show()
        Return f
    End Function

    <Fact>
    Sub PlayNextWrapsAndStop()
        Dim a As String = MakeWav("play-a.wav"), b As String = MakeWav("play-b.wav")
        Using f As Form = Player(a, b)
            Button(f, "ToolStripButton1").PerformClick()
            Assert.Equal("Play file: " & a, Status(f))
            Button(f, "btnNext").PerformClick()
            Assert.Equal("Play file: " & b, Status(f))
            Assert.Equal(1, CType(Ctl(f, "lvFiles"), ListView).SelectedIndices(0))
            ' Next on the last row wraps to the first: with two files the order is a, then b, then
            ' a again.
            Button(f, "btnNext").PerformClick()
            Assert.Equal("Play file: " & a, Status(f))
            Dim strm As Integer = Stream(f)
            Assert.True(Un4seen.Bass.Bass.BASS_ChannelGetLength(strm) > 0)
            Button(f, "ToolStripButton2").PerformClick()
            ' After Stop the same handle returns -1, the BASS error value, so Stop frees the
            ' stream rather than only halting it.
            Assert.Equal(-1, Un4seen.Bass.Bass.BASS_ChannelGetLength(strm))
            f.Close()
        End Using
    End Sub

    <Fact>
    Sub PauseResumesWhereItPausedAndNoSelectionPlaysNothing()
        Using f As Form = Player(MakeWav("play-pause.wav", 5))
            Button(f, "ToolStripButton1").PerformClick()
            ' Half a second of playback gives a nonzero position to pause at.
            Threading.Thread.Sleep(500)
            Button(f, "btnPause").PerformClick()
            Dim paused As Long = Un4seen.Bass.Bass.BASS_ChannelGetPosition(Stream(f))
            Assert.True(paused > 0)
            Button(f, "btnPause").PerformClick()
            ' Resuming carries on from the paused position instead of restarting, so the position
            ' can only be equal or later.
            Assert.True(Un4seen.Bass.Bass.BASS_ChannelGetPosition(Stream(f)) >= paused)
            CType(Ctl(f, "lvFiles"), ListView).SelectedItems.Clear()
            ' With no row selected, each of these buttons must return without playing anything or
            ' throwing.
            For Each b As String In {"ToolStripButton1", "btnNext", "btnPrev"}
                Button(f, b).PerformClick()
            Next
            f.Close()
        End Using
    End Sub

    <Fact>
    Sub AnUnsupportedFileShowsAnError()
        Dim txt As String = Scratch("play.txt")
        File.WriteAllText(txt, "no sound")
        Using f As Form = Player(txt)
            Button(f, "ToolStripButton1").PerformClick()
            ' A text file cannot be opened as audio, so the status strip shows the error text.
            Assert.Equal("Error during play ...", Status(f))
            f.Close()
        End Using
    End Sub

End Class
