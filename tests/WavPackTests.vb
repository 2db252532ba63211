''' <summary>
''' Tests the WavPack add-in and its config form. Results are judged by decoding with wvunpack, by
''' the files written next to the destination, and by the effect on another running wavpack process.
''' Encode writes a generated WAV to a scratch .wv through processFile and returns the add-in, so
''' tests can read its paths. The hybrid settings are shared, so every test sets
''' WVEnableHybridCompression before encoding.
''' </summary>
Public Class WavPackTests

    Private Function Encode(ByVal name As String) As AddIns.Interfaces.IPlugin
        Dim addin As AddIns.Interfaces.IPlugin = New addins.WavPack.WavPackPlugin
        addin.strSourceFile = MakeWav(name & ".wav")
        addin.strDestinationFile = Scratch(name & ".wv")
        Scratch(name & ".wvc")
        Assert.True(addin.processFile())
        Return addin
    End Function

    <Fact>
    Sub ProcessFileEncodesLosslessWavPack()
        SettingsOf(GetType(addins.WavPack.config))("WVEnableHybridCompression") = False
        Dim addin As AddIns.Interfaces.IPlugin = Encode("wv-lossless")
        Dim back As String = Scratch("wv-lossless-back.wav")
        Run("wvunpack", "-q -y """ & addin.strDestinationFile & """ -o """ & back & """")
        ' Byte-for-byte equality with the source, header included, shows that the round trip lost
        ' nothing.
        Assert.Equal(File.ReadAllBytes(addin.strSourceFile), File.ReadAllBytes(back))
    End Sub

    <Fact>
    Sub AnotherWavPackRunningIsLeftAlone()
        SettingsOf(GetType(addins.WavPack.config))("WVEnableHybridCompression") = False
        ' This wavpack reads from a redirected stdin that is never written to, so it keeps running
        ' until it is killed.
        Dim other As Process = Process.Start(New ProcessStartInfo("wavpack", "-q -y - -o """ & Scratch("wv-other.wv") & """") With {.UseShellExecute = False, .RedirectStandardInput = True})
        Try
            Encode("wv-beside")
            ' WaitForExit returning False after a second means the encode did not end the other
            ' process.
            Assert.False(other.WaitForExit(1000))
        Finally
            ' Kill sits in Finally so the process is stopped even when the encode fails.
            other.Kill()
        End Try
    End Sub

    <Fact>
    Sub HybridWithCorrectionFileWritesTheWvc()
        Dim s As ApplicationSettingsBase = SettingsOf(GetType(addins.WavPack.config))
        s("WVEnableHybridCompression") = True
        s("WVCreateCorrectionFile") = True
        s("WVKbps") = 256L
        Dim addin As AddIns.Interfaces.IPlugin = Encode("wv-hybrid")
        ' The correction file sits next to the .wv with the .wvc extension.
        Assert.True(File.Exists(Path.ChangeExtension(addin.strDestinationFile, ".wvc")))
    End Sub

    <Fact>
    Sub ConfigLoadsAndSavesItsSettings()
        Dim s As ApplicationSettingsBase = SettingsOf(GetType(addins.WavPack.config))
        s("WVEnableHybridCompression") = False
        s("WVKbps") = 320L
        s("WVFastMode") = True
        Using f As New addins.WavPack.config
            f.Show()
            Assert.False(CType(Ctl(f, "chkHybridCompression"), CheckBox).Checked)
            ' With hybrid off the hybrid panel is disabled, and ticking the box enables it at
            ' once.
            Assert.False(Ctl(f, "panelHybrid").Enabled)
            Assert.True(CType(Ctl(f, "chkFastMode"), CheckBox).Checked)
            Assert.Equal(320D, CType(Ctl(f, "numKbps"), NumericUpDown).Value)
            CType(Ctl(f, "chkHybridCompression"), CheckBox).Checked = True
            Assert.True(Ctl(f, "panelHybrid").Enabled)
            CType(Ctl(f, "chkMaximumHybrid"), CheckBox).Checked = True
            CType(Ctl(f, "btnSave"), Button).PerformClick()
        End Using
        Assert.True(s("WVEnableHybridCompression"))
        Assert.True(s("WVMaximumHybridCompression"))
        Using f As New addins.WavPack.config
            f.Show()
            CType(Ctl(f, "chkHybridCompression"), CheckBox).Checked = False
            CType(Ctl(f, "btnCancel"), Button).PerformClick()
        End Using
        ' Unticking hybrid and then cancelling leaves it saved as on.
        Assert.True(s("WVEnableHybridCompression"))
    End Sub

End Class
