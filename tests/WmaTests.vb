''' <summary>
''' Tests a WMA transcoder plugin and its settings form. The first test initializes the plugin with
''' Nothing, points it at a generated WAV and a scratch output, and expects processing to fail
''' without writing output. The second seeds shared settings, checks the form shows them, saves
''' edits, then reopens, edits and cancels.
''' </summary>
Public Class WmaTests

    <Fact>
    Sub ProcessFileStopsAtTheLicenceCheck()
        Dim addin As AddIns.Interfaces.IPlugin = New addins.WmaTranscoder.WmaTranscoderPlugin
        addin.Initialize(Nothing)
        addin.strSourceFile = MakeWav("wma-in.wav")
        addin.strDestinationFile = Scratch("wma-out.wma")
        ' Together with the next assert, this checks that failure comes before any output file is
        ' written.
        Assert.False(addin.processFile())
        Assert.False(File.Exists(addin.strDestinationFile))
    End Sub

    <Fact>
    Sub ConfigLoadsAndSavesItsSettings()
        Dim s As ApplicationSettingsBase = SettingsOf(GetType(addins.WmaTranscoder.config))
        s("WMA_VBR") = True
        s("WMA_CBR") = False
        s("WMA_VBRBitrates") = "75% - ~ 160 kbps"
        s("WMA_Frequency") = 48000
        Using f As New addins.WmaTranscoder.config
            f.Show()
            Assert.True(CType(Ctl(f, "optVBR"), RadioButton).Checked)
            Assert.False(Ctl(f, "groupCBR").Enabled)
            Assert.Equal(3, CType(Ctl(f, "cmbVBRBitrates"), ComboBox).SelectedIndex)
            Assert.Equal("48000", Ctl(f, "cmbFrequency").Text)
            CType(Ctl(f, "optCBR"), RadioButton).Checked = True
            Ctl(f, "cmbCBRBitrates").Text = "192000"
            CType(Ctl(f, "chkMono"), CheckBox).Checked = True
            CType(Ctl(f, "btnSave"), Button).PerformClick()
        End Using
        Assert.True(s("WMA_CBR"))
        Assert.False(s("WMA_VBR"))
        Assert.Equal(192000, s("WMA_CBRBitrates"))
        Assert.True(s("WMA_Mono"))
        Using f As New addins.WmaTranscoder.config
            f.Show()
            Ctl(f, "cmbCBRBitrates").Text = "64000"
            ' Cancelling must discard the 64000 edit, so the stored value stays at the 192000
            ' saved earlier.
            CType(Ctl(f, "btnCancel"), Button).PerformClick()
        End Using
        Assert.Equal(192000, s("WMA_CBRBitrates"))
    End Sub

End Class
