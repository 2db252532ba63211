''' <summary>
''' Checks gx_decoder on sound files made by sox, flac, lame, oggenc and ffmpeg. Each file is turned
''' into a WAV through Decoder.processFile, and the tests check its result, the output's sample data
''' or length, and the fProgress values it raises. One test feeds a .txt file and a damaged .shn
''' file. Another writes to a missing folder and then decodes again with a fresh Decoder. clsDecoder
''' is checked for paths with spaces in DecodeCLI and for the extensions listed by
''' GetDecoderSupportedFormats.
''' </summary>
Public Class DecoderTests

    ''' <summary>
    ''' Progress values are collected only when a list is passed, and the caller gets processFile's
    ''' result unchanged.
    ''' </summary>
    Function Decode(ByVal src As String, ByVal dst As String, Optional ByVal progress As List(Of Integer) = Nothing) As Boolean
        Dim dec As New gx_decoder.Decoder With {.srcFile = src, .desFile = dst}
        AddHandler dec.fProgress, Sub(p) If progress IsNot Nothing Then progress.Add(p)
        Return dec.processFile()
    End Function

    <Fact>
    Sub FlacDecodesToTheSameSamplesWithRisingProgress()
        Dim wav As String = MakeWav("dec-src.wav"), flac As String = Scratch("dec.flac"), dst As String = Scratch("dec-flac.wav")
        Run("flac", "-s -f """ & wav & """ -o """ & flac & """")
        Dim progress As New List(Of Integer)
        Assert.True(Decode(flac, dst, progress))
        ' Skip(44) drops the 44-byte WAV header so that only the samples are compared. Because
        ' FLAC is lossless, the two sets of samples must be identical.
        Assert.Equal(File.ReadAllBytes(wav).Skip(44), File.ReadAllBytes(dst).Skip(44))
        ' Sorting must leave the list unchanged, which means the progress values never go down.
        Assert.Equal(progress.OrderBy(Function(p) p), progress)
        Assert.Equal(100, progress.Last())
    End Sub

    <Fact>
    Sub LossyFilesAndTheirInvertedFormsDecodeToTheSourcesLength()
        Dim wav As String = MakeWav("dec-src.wav"), mp3 As String = Scratch("dec.mp3"), ogg As String = Scratch("dec.ogg"), br3 As String = Scratch("dec.br3")
        Dim m4a As String = Scratch("dec.m4a"), br4 As String = Scratch("dec.br4")
        Run("lame", "--quiet """ & wav & """ """ & mp3 & """")
        Run("oggenc", "-Q """ & wav & """ -o """ & ogg & """")
        Run("ffmpeg", "-v quiet -y -i """ & wav & """ -c:a aac """ & m4a & """")
        ' Each .br file is its source with every byte inverted (255 - b, so 0x49 becomes 0xB6).
        ' The equality checks below require these files to decode to exactly what the plain mp3
        ' and m4a give.
        File.WriteAllBytes(br3, File.ReadAllBytes(mp3).Select(Function(b) CByte(255 - b)).ToArray())
        File.WriteAllBytes(br4, File.ReadAllBytes(m4a).Select(Function(b) CByte(255 - b)).ToArray())
        For Each src As String In {mp3, ogg, br3, m4a, br4}
            Assert.True(Decode(src, Scratch(Path.GetFileName(src) & ".wav")))
            ' One second of 16-bit stereo audio at 44100 Hz is 44100 × 2 × 2 = 176400 bytes, plus
            ' a 44-byte header. The 8820-byte margin is 50 ms either way.
            Assert.InRange(New FileInfo(src & ".wav").Length, 44 + 176400 - 8820, 44 + 176400 + 8820)
        Next
        Assert.Equal(File.ReadAllBytes(mp3 & ".wav"), File.ReadAllBytes(br3 & ".wav"))
        Assert.Equal(File.ReadAllBytes(m4a & ".wav"), File.ReadAllBytes(br4 & ".wav"))
    End Sub

    <Fact>
    Sub AnUnsupportedFileReturnsFalseAndWritesNothing()
        Dim txt As String = Scratch("notes.txt"), dst As String = Scratch("dec-none.wav")
        File.WriteAllText(txt, "no sound")
        Assert.False(Decode(txt, dst))
        ' A failed decode must leave no output file behind, not even a partial one.
        Assert.False(File.Exists(dst))
        ' A damaged file for an external tool.
        Dim shn As String = Scratch("notes.shn")
        File.WriteAllText(shn, "no sound")
        Assert.False(Decode(shn, dst))
    End Sub

    <Fact>
    Sub AnUnwritableDestinationGivesFalseAndTheNextDecodeWorks()
        Dim wav As String = MakeWav("dec-again.wav")
        ' Scratch only builds a path and creates no folder, so out.wav's folder is missing. The
        ' second call checks that a failure does not stop the next decode from working.
        Assert.False(Decode(wav, Path.Combine(Scratch("no-such-folder"), "out.wav")))
        Assert.True(Decode(wav, Scratch("dec-again-out.wav")))
    End Sub

    <Fact>
    Sub DecodeCliKeepsPathsWithSpaces()
        ' Both paths contain a space, so the names must reach the command line without being
        ' split.
        Dim dec As New gx_decoder.clsDecoder With {.InputFileName = MakeWav("dec cli.wav"), .OutputFileName = Scratch("dec cli out.wav")}
        Assert.True(dec.DecodeCLI(""))
        Assert.True(File.Exists(dec.OutputFileName))
    End Sub

    <Fact>
    Sub SupportedFormatsListEveryFormatDecodeHandles()
        ' The list is split on commas, so each extension must appear as an exact entry, leading
        ' dot included.
        Dim formats As String() = (New gx_decoder.clsDecoder).GetDecoderSupportedFormats().Split(","c)
        For Each ext As String In ".mp3 .mp2 .mp1 .wav .aiff .ogg .flac .ac3 .mpc .mpp .mp+ .ofr .ofs .tta .wv .ape .apl .wma .wmv .spx .la .opus .cda .mp4 .aac .m4a .mov .pac .shn .als .rka .tak .br5 .br4 .br3".Split(" "c)
            Assert.Contains(ext, formats)
        Next
    End Sub

End Class
