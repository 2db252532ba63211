''' <summary>
''' Checks the MP3 add-in and its config form through My.Settings. For each encoding mode it encodes
''' a sox tone with the add-in, confirms with ffprobe that the result holds an mp3 stream, and reads
''' the method and bitrate back from lame's header. The form test checks that stored values appear
''' in named controls, that OK saves changes and that Cancel drops them.
''' </summary>
Public Class Mp3Tests

    <Theory>
    <InlineData("MP3_VBR", 4, 32)>
    <InlineData("MP3_CBR", 1, 64)>
    <InlineData("MP3_ABR", 2, 96)>
    <InlineData("MP3_Preset", 1, 255)>
    Sub ProcessFileEncodesEachModeWithLame(ByVal mode As String, ByVal method As Integer, ByVal bitrate As Integer)
        Dim s As ApplicationSettingsBase = SettingsOf(GetType(AddIns.Mp3.Mp3Transcoder))
        ' Exactly one mode flag is set to True, so the mode under test is the only one switched
        ' on.
        For Each m As String In {"MP3_VBR", "MP3_CBR", "MP3_ABR", "MP3_Preset"}
            s(m) = (m = mode)
        Next
        ' The CBR and ABR bitrates differ (64 and 96), so the header byte shows which of the two
        ' lame received.
        s("MP3_CBRBitrate") = "64"
        s("MP3_ABRBitrate") = 96
        s("Mp3_PresetValue") = 3
        Dim addin As AddIns.Interfaces.IPlugin = New AddIns.Mp3.Mp3Transcoder
        addin.strSourceFile = MakeWav("mp3-in.wav")
        ' The space in the output name checks that the path reaches lame intact.
        addin.strDestinationFile = Scratch("mp3 out.mp3")
        Assert.True(addin.processFile())
        Assert.Contains("mp3", Run("ffprobe", "-v error -show_entries stream=codec_name -of csv=p=0 """ & addin.strDestinationFile & """"))
        ' lame's own header: the VBR method (1 CBR, 2 ABR, 4 VBR), then 11 bytes on the CBR/ABR bitrate (255 for 255 and more).
        Dim d As Byte() = File.ReadAllBytes(addin.strDestinationFile)
        ' ASCII decoding keeps one character per byte, so the string index of "LAME3" is also its
        ' byte offset in d.
        Dim i As Integer = Text.Encoding.ASCII.GetString(d).IndexOf("LAME3")
        Assert.Equal(method, d(i + 9) And 15)
        Assert.Equal(bitrate, CInt(d(i + 20)))
    End Sub

    <Fact>
    Sub ConfigLoadsAndSavesItsSettings()
        Dim s As ApplicationSettingsBase = SettingsOf(GetType(AddIns.Mp3.config))
        For Each m As String In {"MP3_VBR", "MP3_CBR", "MP3_ABR", "MP3_Preset"}
            s(m) = (m = "MP3_CBR")
        Next
        s("MP3_CBRBitrate") = "192"
        s("MP3_ABRBitrate") = 96
        s("MP3_Channels") = 1
        Using f As New AddIns.Mp3.config
            f.Show()
            Assert.True(CType(Ctl(f, "optCBR"), RadioButton).Checked)
            ' With CBR chosen, the form must disable the VBR group.
            Assert.False(Ctl(f, "groupVBR").Enabled)
            Assert.Equal("192", Ctl(f, "cmbCBRBitrate").Text)
            Assert.Equal("96", Ctl(f, "lblABRBitrate").Text)
            ' The stored channel value 1 must show as "Stereo".
            Assert.Equal("Stereo", Ctl(f, "cmbChannels").Text)
            CType(Ctl(f, "optABR"), RadioButton).Checked = True
            CType(Ctl(f, "sldrABRBitrate"), TrackBar).Value = 160
            CType(Ctl(f, "btnOK"), Button).PerformClick()
        End Using
        Assert.True(s("MP3_ABR"))
        Assert.False(s("MP3_CBR"))
        Assert.Equal(160, s("MP3_ABRBitrate"))
        Using f As New AddIns.Mp3.config
            f.Show()
            CType(Ctl(f, "sldrABRBitrate"), TrackBar).Value = 8
            CType(Ctl(f, "btnCancel"), Button).PerformClick()
        End Using
        ' Cancel must discard the slider move to 8 and keep the saved 160.
        Assert.Equal(160, s("MP3_ABRBitrate"))
    End Sub

End Class
