' Format add-ins whose processFile starts an encoder from bin/Encoder (the stand-ins in stubs/Encoder).
Public Class StandInTests

    ''' <summary>
    ''' The destination name comes from the test name plus the add-in's own GetSuffix, so each
    ''' add-in writes the extension it expects.
    ''' </summary>
    Function Encode(ByVal addin As AddIns.Interfaces.IPlugin, ByVal name As String) As String
        addin.strSourceFile = MakeWav(name & ".wav")
        addin.strDestinationFile = Scratch(name & "." & addin.GetSuffix())
        Assert.True(addin.processFile())
        Return addin.strDestinationFile
    End Function

    Function Probe(ByVal file As String) As String
        ' The compact format prints each stream on one line as key=value pairs separated by |, in
        ' the order the entries are requested, so codec and bitrate can be matched together.
        Return Run("ffprobe", "-v error -show_entries stream=codec_name,bit_rate:format=format_name -of compact """ & file & """")
    End Function

    <Fact>
    Sub Ac3WritesTheCbrSettingsBitrate()
        Dim s As ApplicationSettingsBase = SettingsOf(GetType(Addins.telletra.Ac3Transcoder))
        s("Mode") = 1
        s("CBR") = 13L
        Dim info As String = Probe(Encode(New Addins.telletra.Ac3Transcoder, "stand-in ac3"))
        ' With Mode 1 and CBR 13 in the settings, the AC3 stream must report 256000 bit/s.
        Assert.Contains("codec_name=ac3|bit_rate=256000", info)
    End Sub

    <Fact>
    Sub SpeexWritesOggSpeex()
        Dim info As String = Probe(Encode(New addins.Speex.SpeexEncoderPlugin, "stand-in speex"))
        Assert.Contains("codec_name=speex", info)
        Assert.Contains("format_name=ogg", info)
    End Sub

    <Fact>
    Sub ShortenLeavesADestination()
        Assert.True(File.Exists(Encode(New addin.gx_shorten.ShortenPlugin, "stand-in shorten")))
    End Sub

    <Theory>
    <InlineData(GetType(Addins.telletra.Ac3Transcoder))>
    <InlineData(GetType(Addns.gx_flac.FlacPlugin))>
    <InlineData(GetType(gx_opus.OpusFormatPlugin))>
    <InlineData(GetType(AddIns.Mp3.Mp3Transcoder))>
    <InlineData(GetType(addin.gx_shorten.ShortenPlugin))>
    <InlineData(GetType(addins.Speex.SpeexEncoderPlugin))>
    <InlineData(GetType(addin.lanvivex.OggEncoderAddIn))>
    <InlineData(GetType(addins.WavPack.WavPackPlugin))>
    Sub AnEncoderThatFailsGivesFalse(ByVal t As Type)
        ' Each listed add-in is created through Activator, so each needs a public parameterless
        ' constructor; with a source that does not exist, processFile must return False.
        Dim addin As AddIns.Interfaces.IPlugin = CType(Activator.CreateInstance(t), AddIns.Interfaces.IPlugin)
        addin.strSourceFile = Scratch("missing.wav")
        addin.strDestinationFile = Scratch("missing-out." & addin.GetSuffix())
        Assert.False(addin.processFile())
    End Sub

End Class
