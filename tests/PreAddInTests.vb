''' <summary>
''' Tests the INI reader, the two pre-processing add-ins (wave gain and normalizer) that read their
''' options from INI files under Tools in the bin folder, and the config forms that load and save
''' those files. iniReader ties them together: tests write keys with WriteINIPara, the add-ins or
''' forms read them, and ReadINIPara checks what a form saved. Peak measures results with sox, so
''' each add-in is judged by the audio it produces. The INI files are shared, so each test first
''' writes the keys it depends on.
''' </summary>
Public Class IniReaderTests

    <Fact>
    Sub WriteINIParaChangesOneKeyAndKeepsTheOthers()
        Dim file As String = Scratch("test.ini")
        IO.File.WriteAllLines(file, {"[a]", "x=1", "y=2", "[b]", "x=3"})
        Dim ini As New gx_iniReader.iniReader
        ' ReadINIPara returns the value as a number, so it compares equal to the integer 2.
        Assert.Equal(2, ini.ReadINIPara("a", "y", file))
        ini.WriteINIPara("a", "x", 7, file)
        ' Key z does not exist in section b yet, so this write must add it there.
        ini.WriteINIPara("b", "z", 9, file)
        Assert.Equal(7, ini.ReadINIPara("a", "x", file))
        Assert.Equal(2, ini.ReadINIPara("a", "y", file))
        ' x in section b stays 3 even though x in section a changed, because keys are looked up
        ' within their own section.
        Assert.Equal(3, ini.ReadINIPara("b", "x", file))
        Assert.Equal(9, ini.ReadINIPara("b", "z", file))
    End Sub

End Class

Public Class PreProcessTests

    Shared Function Peak(ByVal file As String) As Double
        ' Takes the first line of the sox stat output that starts with "Maximum amplitude" and
        ' parses the text after its colon; the invariant culture reads the decimal point the same
        ' way under every system locale.
        Dim line As String = Run("sox", """" & file & """ -n stat").Split(ControlChars.Lf).First(Function(l) l.StartsWith("Maximum amplitude"))
        Return Double.Parse(line.Split(":"c)(1), Globalization.CultureInfo.InvariantCulture)
    End Function

    <Fact>
    Sub WaveGainRaisesAQuietWavAndPassesTheGainType()
        Dim wav As String = MakeWav("quiet-wg.wav", 1, -30)
        Dim before As Double = Peak(wav)
        Dim addin As AddIns.Interfaces.IPrePlugin = New AddIns.teldeLix.WaveGainPlugin
        addin.strSourceFile = wav
        ' Source and destination are the same file, so the add-in works in place.
        addin.strDestinationFile = wav
        Assert.True(addin.processFile())
        ' The peak must rise more than fourfold, which is over 12 dB.
        Assert.True(Peak(wav) > before * 4)
        ' A tool that records its arguments shows which gain type the INI file selects.
        Dim tool As String = Path.Combine(BinDir, "Tools", "wavegain.exe")
        Dim ini As String = Path.Combine(BinDir, "Tools", "wavegain.ini")
        ' The real tool's bytes are kept so that the Finally block can restore it whatever fails.
        Dim saved As Byte() = File.ReadAllBytes(tool)
        Try
            ' The replacement is a shell script that writes its arguments to a file next to the
            ' wav, so the command line built by the add-in can be inspected.
            File.WriteAllText(tool, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & wav & ".args""" & vbLf)
            Dim gain As New gx_iniReader.iniReader
            gain.WriteINIPara("wavegain", "gaintype", 1, ini)
            addin.processFile()
            ' gaintype 1 must put -a on the command line.
            Assert.Contains(" -a ", File.ReadAllText(wav & ".args"))
            gain.WriteINIPara("wavegain", "gaintype", 0, ini)
            gain.WriteINIPara("wavegain", "extragain", 25, ini)
            addin.processFile()
            Assert.Contains(" -r ", File.ReadAllText(wav & ".args"))
            ' extragain is stored in tenths: 25 becomes -g 2.5.
            Assert.Contains(" -g 2.5 ", File.ReadAllText(wav & ".args"))
        Finally
            File.WriteAllBytes(tool, saved)
            ' extragain is reset to 0 so that later runs get no extra gain.
            Call New gx_iniReader.iniReader().WriteINIPara("wavegain", "extragain", 0, ini)
        End Try
    End Sub

    <Fact>
    Sub NormalizerScalesThePeakToThePercent()
        Dim wav As String = MakeWav("norm.wav")
        Dim ini As String = Path.Combine(BinDir, "Tools", "normalize.ini")
        Dim addin As AddIns.Interfaces.IPrePlugin = New addin.gx_normalizer.WavNormalizerPlugin
        addin.strSourceFile = wav
        addin.strDestinationFile = wav
        ' 50 and then 100 on the same file: the second pass must raise a 0.5 peak to 1.0, so the
        ' target is a percent of full scale, not a change relative to the current peak.
        For Each percent As Integer In {50, 100}
            Call New gx_iniReader.iniReader().WriteINIPara("normalize", "percent", percent, ini)
            Assert.True(addin.processFile())
            ' The peak is compared to two decimal places, for example 0.50 for 50.
            Assert.Equal(percent / 100, Peak(wav), 2)
        Next
    End Sub

End Class

Public Class PreConfigTests

    <Fact>
    Sub WaveGainConfigLoadsAndSavesItsIniFile()
        Dim file As String = Path.Combine(BinDir, "Tools", "wavegain.ini")
        Dim ini As New gx_iniReader.iniReader
        For Each k As String In {"clipping", "gaintype", "6dblimiter"}
            ' Every option is first set away from zero, so the form's loading of each one can be
            ' seen and the zeros saved later are clearly different.
            ini.WriteINIPara("wavegain", k, 1, file)
        Next
        ini.WriteINIPara("wavegain", "dither", 2, file)
        ini.WriteINIPara("wavegain", "extragain", 25, file)
        Using f As New AddIns.teldeLix.config
            f.Show()
            Assert.True(CType(Ctl(f, "optDither2"), RadioButton).Checked)
            Assert.True(CType(Ctl(f, "chkClipping"), CheckBox).Checked)
            ' gaintype 1 loads as the album option.
            Assert.True(CType(Ctl(f, "optGainTypeAlbum"), RadioButton).Checked)
            Assert.True(CType(Ctl(f, "chk6DBHardLimiter"), CheckBox).Checked)
            ' The stored 25 shows as 2.5 in the form.
            Assert.Equal(2.5D, CType(Ctl(f, "numExtraGain"), NumericUpDown).Value)
            CType(Ctl(f, "optDither0"), RadioButton).Checked = True
            CType(Ctl(f, "chkClipping"), CheckBox).Checked = False
            CType(Ctl(f, "optGainTypeTrack"), RadioButton).Checked = True
            CType(Ctl(f, "chk6DBHardLimiter"), CheckBox).Checked = False
            CType(Ctl(f, "numExtraGain"), NumericUpDown).Value = 0
            CType(Ctl(f, "BtnSave"), Button).PerformClick()
        End Using
        For Each k As String In {"dither", "clipping", "gaintype", "extragain", "6dblimiter"}
            ' After Save every key reads 0: dither 0, both checkboxes off, track gain type and no
            ' extra gain.
            Assert.Equal(0, ini.ReadINIPara("wavegain", k, file))
        Next
        Using f As New AddIns.teldeLix.config
            f.Show()
            CType(Ctl(f, "optDither3"), RadioButton).Checked = True
            CType(Ctl(f, "btnCancel"), Button).PerformClick()
        End Using
        ' Choosing dither 3 and then cancelling leaves dither at 0.
        Assert.Equal(0, ini.ReadINIPara("wavegain", "dither", file))
    End Sub

    <Fact>
    Sub NormalizerConfigLoadsAndSavesItsIniFile()
        Dim file As String = Path.Combine(BinDir, "Tools", "normalize.ini")
        Dim ini As New gx_iniReader.iniReader
        ini.WriteINIPara("normalize", "percent", 40, file)
        Using f As New addin.gx_normalizer.config
            f.Show()
            Assert.Equal(40, CType(Ctl(f, "sldrPercent"), TrackBar).Value)
            ' The label shows the slider value as text.
            Assert.Equal("40", Ctl(f, "lblPercent").Text)
            CType(Ctl(f, "sldrPercent"), TrackBar).Value = 100
            CType(Ctl(f, "BtnSave"), Button).PerformClick()
        End Using
        Assert.Equal(100, ini.ReadINIPara("normalize", "percent", file))
        Using f As New addin.gx_normalizer.config
            f.Show()
            CType(Ctl(f, "sldrPercent"), TrackBar).Value = 10
            CType(Ctl(f, "btnCancel"), Button).PerformClick()
        End Using
        ' Cancelling with the slider at 10 keeps the saved 100.
        Assert.Equal(100, ini.ReadINIPara("normalize", "percent", file))
    End Sub

End Class
