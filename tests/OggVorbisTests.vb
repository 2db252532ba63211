''' <summary>
''' Drives the Ogg Vorbis encoder add-in and its settings form. Encode writes a generated WAV to a
''' scratch .ogg through processFile and returns the ogginfo report, which the tests search for
''' header and bitrate lines. SetMode writes the three mode flags together, because the add-in's
''' settings are shared state that each test overwrites before it encodes. The config test shows
''' that Save writes the form back to the settings and Cancel leaves them untouched.
''' </summary>
Public Class OggVorbisTests

    Private Function Encode(ByVal name As String) As String
        Dim addin As AddIns.Interfaces.IPlugin = New addin.lanvivex.OggEncoderAddIn
        addin.strSourceFile = MakeWav(name & ".wav")
        addin.strDestinationFile = Scratch(name & ".ogg")
        Assert.True(addin.processFile())
        ' The path is wrapped in quotes so that a space in the scratch path stays one argument to
        ' ogginfo.
        Return Run("ogginfo", """" & addin.strDestinationFile & """")
    End Function

    ''' <summary>
    ''' All three flags are written on every call, so a flag left on by an earlier test cannot
    ''' select a different mode.
    ''' </summary>
    Private Sub SetMode(ByVal s As ApplicationSettingsBase, ByVal vbr As Boolean, ByVal cbr As Boolean, ByVal quality As Boolean)
        s("VBR") = vbr
        s("CBR") = cbr
        s("Quality") = quality
    End Sub

    <Fact>
    Sub ProcessFileEncodesOggVorbis()
        SetMode(SettingsOf(GetType(addin.lanvivex.config)), False, False, True)
        Dim info As String = Encode("ogg-q")
        Assert.Contains("Vorbis headers parsed", info)
        Assert.DoesNotContain("WARNING", info)
    End Sub

    <Fact>
    Sub CbrGivesTheBitrateSettingAsNominalBitrate()
        Dim s As ApplicationSettingsBase = SettingsOf(GetType(addin.lanvivex.config))
        SetMode(s, False, True, False)
        s("Bitrate") = 160L
        ' With CBR chosen, the Bitrate of 160 must show up as ogginfo's nominal bitrate, which
        ' ogginfo prints with six decimals.
        Assert.Contains("Nominal bitrate: 160.000000 kb/s", Encode("ogg-cbr"))
    End Sub

    <Fact>
    Sub ConfigLoadsAndSavesItsSettings()
        Dim s As ApplicationSettingsBase = SettingsOf(GetType(addin.lanvivex.config))
        SetMode(s, False, True, False)
        s("Bitrate") = 192L
        Using f As New addin.lanvivex.config
            f.Show()
            Assert.True(CType(Ctl(f, "optCBR"), RadioButton).Checked)
            Assert.True(Ctl(f, "groupCBR").Enabled)
            Assert.False(Ctl(f, "groupQuality").Enabled)
            Assert.Equal(192D, CType(Ctl(f, "numBitrate"), NumericUpDown).Value)
            ' Choosing VBR must disable the CBR group at once, before anything is saved.
            CType(Ctl(f, "optVBR"), RadioButton).Checked = True
            Assert.False(Ctl(f, "groupCBR").Enabled)
            CType(Ctl(f, "numMinBitrate"), NumericUpDown).Value = 80
            CType(Ctl(f, "btnSave"), Button).PerformClick()
        End Using
        Assert.True(s("VBR"))
        Assert.False(s("CBR"))
        Assert.Equal(80L, s("MinBitrate"))
        Using f As New addin.lanvivex.config
            f.Show()
            ' Choosing Quality and then cancelling must leave VBR stored, because only Save writes
            ' the form back.
            CType(Ctl(f, "optQuality"), RadioButton).Checked = True
            CType(Ctl(f, "btnCancel"), Button).PerformClick()
        End Using
        Assert.True(s("VBR"))
    End Sub

End Class
