''' <summary>
''' Checks that the Opus format add-in encodes a generated WAV and that its Bitrate and
''' downmix_stereo settings reach the encoder, judged by ffprobe output and by file size. Encode
''' runs processFile to a scratch destination and returns the path. Probe reduces the streams to
''' codec name and channel count, for example "opus,2". The settings are shared between tests, so
''' each test sets the values it depends on. The last test drives the config form, saving once and
''' cancelling once.
''' </summary>
Public Class OpusTests

    Function Encode(ByVal src As String, ByVal name As String) As String
        Dim addin As AddIns.Interfaces.IPlugin = New gx_opus.OpusFormatPlugin
        addin.strSourceFile = src
        addin.strDestinationFile = Scratch(name)
        Assert.True(addin.processFile())
        Return addin.strDestinationFile
    End Function

    Function Probe(ByVal file As String) As String
        ' csv=p=0 drops the section name, so a stereo Opus stream prints as "opus,2"; Trim removes
        ' the trailing newline.
        Return Run("ffprobe", "-v error -show_entries stream=codec_name,channels -of csv=p=0 """ & file & """").Trim()
    End Function

    <Fact>
    Sub ProcessFileEncodesOpus()
        Assert.Equal("opus,2", Probe(Encode(MakeWav("opus-in.wav"), "opus-out.opus")))
    End Sub

    <Fact>
    Sub BitrateReachesTheEncoder()
        Dim s As ApplicationSettingsBase = SettingsOf(GetType(gx_opus.OpusFormatPlugin))
        ' Both rates encode the same source, so the Bitrate setting is the only thing that differs
        ' between the two files.
        Dim src As String = MakeWav("opus-rate.wav", 3)
        s("Bitrate") = 128L
        Dim high As Long = New FileInfo(Encode(src, "opus-128.opus")).Length
        s("Bitrate") = 24L
        ' At 24 rather than 128, the file must be under half the size; 128/24 is over five, so the
        ' bound leaves room for any size that does not scale with bitrate.
        Assert.True(New FileInfo(Encode(src, "opus-24.opus")).Length < high / 2)
    End Sub

    <Fact>
    Sub DownmixStereoReachesTheEncoder()
        Dim s As ApplicationSettingsBase = SettingsOf(GetType(gx_opus.OpusFormatPlugin))
        Dim src As String = Scratch("opus-3ch.wav")
        ' sox writes one second of a 440 Hz sine in three channels, so a two-channel result can
        ' only come from the downmix.
        Run("sox", "-n -r 48000 -c 3 -b 16 """ & src & """ synth 1 sine 440")
        ' The test stores the byte 255 to turn the downmix on and resets it to 0 afterwards, so
        ' later encodes that use the shared settings are not downmixed.
        s("downmix_stereo") = CByte(255)
        Assert.Equal("opus,2", Probe(Encode(src, "opus-3ch.opus")))
        s("downmix_stereo") = CByte(0)
    End Sub

    <Fact>
    Sub ConfigLoadsAndSavesItsSettings()
        Dim s As ApplicationSettingsBase = SettingsOf(GetType(gx_opus.config))
        s("Bitrate") = 96L
        s("vbr") = True
        s("hcbr") = False
        s("framesize") = "20"
        Using f As New gx_opus.config
            f.Show()
            Assert.Equal(96D, CType(Ctl(f, "numBitrate"), NumericUpDown).Value)
            Assert.True(CType(Ctl(f, "optVBR"), RadioButton).Checked)
            Assert.Equal("20", Ctl(f, "cmbFramesize").Text)
            CType(Ctl(f, "numBitrate"), NumericUpDown).Value = 64
            CType(Ctl(f, "optHCBR"), RadioButton).Checked = True
            CType(Ctl(f, "btnSave"), Button).PerformClick()
        End Using
        Assert.Equal(64L, s("Bitrate"))
        Assert.True(s("hcbr"))
        Assert.False(s("vbr"))
        Using f As New gx_opus.config
            f.Show()
            CType(Ctl(f, "numBitrate"), NumericUpDown).Value = 128
            ' Cancel must discard the 128 and keep the 64 saved earlier.
            CType(Ctl(f, "btnCancel"), Button).PerformClick()
        End Using
        Assert.Equal(64L, s("Bitrate"))
    End Sub

End Class
