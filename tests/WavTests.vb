''' <summary>
''' Checks the WAV add-in's processFile, the kernel's reported version support, and the QAAC and
''' LPAC settings forms. The WAV add-in must copy the source byte for byte, or return False and
''' write nothing when the source is missing. Each settings-form test seeds the shared settings,
''' checks that the form shows them, saves changes with OK, and then shows that Cancel discards an
''' edit.
''' </summary>
Public Class WavTests

    <Fact>
    Sub ProcessFileCopiesTheSource()
        Dim src As String = MakeWav("wav-in.wav")
        Dim dst As String = Scratch("wav-out.wav")
        Dim addin As AddIns.Interfaces.IPlugin = New gx_wav.WavPlugin
        addin.strSourceFile = src
        addin.strDestinationFile = dst
        Assert.True(addin.processFile())
        Assert.Equal(File.ReadAllBytes(src), File.ReadAllBytes(dst))
    End Sub

    <Fact>
    Sub ProcessFileReturnsFalseForAMissingSource()
        Dim addin As AddIns.Interfaces.IPlugin = New gx_wav.WavPlugin
        addin.strSourceFile = Scratch("missing.wav")
        addin.strDestinationFile = Scratch("wav-none.wav")
        Assert.False(addin.processFile())
        ' A failed run must leave no destination file.
        Assert.False(File.Exists(addin.strDestinationFile))
    End Sub

End Class

Public Class KernelTests

    <Fact>
    Sub GetKernelInfoReportsTheSupportedVersions()
        ' These values are fixed in what GetKernelInfo reports, so changing the kernel's supported
        ' versions means changing them here too.
        Dim info As gxKernelBox.Kernel.KernelInterface = (New gxKernelBox.Kernel).GetKernelInfo()
        Assert.Equal(8, info.gxt_version_support_major)
        Assert.Equal(4910, info.bass_net_version_support)
        Assert.Equal("341", info.decoder_lib_version_support)
        Assert.True(info._public)
    End Sub

End Class

Public Class SettingsDialogTests

    <Fact>
    Sub QaacConfigLoadsAndSavesItsSettings()
        Dim s As ApplicationSettingsBase = SettingsOf(GetType(addins.beltalix.config))
        s("QAAC_Mode") = 3L
        s("QAAC_Bitrate") = 128L
        Using f As New addins.beltalix.config
            f.Show()
            ' Mode 3 loads as the CBR option, and the bitrate goes into numCBR.
            Assert.True(CType(Ctl(f, "optCBR"), RadioButton).Checked)
            Assert.Equal(128D, CType(Ctl(f, "numCBR"), NumericUpDown).Value)
            CType(Ctl(f, "numCBR"), NumericUpDown).Value = 256
            CType(Ctl(f, "optABR"), RadioButton).Checked = True
            CType(Ctl(f, "btnOK"), Button).PerformClick()
        End Using
        Assert.Equal(256L, s("QAAC_Bitrate"))
        ' Choosing ABR saves mode 0.
        Assert.Equal(0L, s("QAAC_Mode"))
        Using f As New addins.beltalix.config
            f.Show()
            CType(Ctl(f, "numCBR"), NumericUpDown).Value = 64
            CType(Ctl(f, "btnCancel"), Button).PerformClick()
        End Using
        Assert.Equal(256L, s("QAAC_Bitrate"))
    End Sub

    <Fact>
    Sub LpacConfigLoadsAndSavesItsSettings()
        Dim s As ApplicationSettingsBase = SettingsOf(GetType(addins.gx_lpac.config))
        s("Compression") = 1
        s("RandomAccess") = False
        Using f As New addins.gx_lpac.config
            f.Show()
            ' The stored Compression value is used as the combo box index.
            Assert.Equal(1, CType(Ctl(f, "cmbLPACCompression"), ComboBox).SelectedIndex)
            CType(Ctl(f, "cmbLPACCompression"), ComboBox).SelectedIndex = 2
            CType(Ctl(f, "chkLPACRandomAccess"), CheckBox).Checked = True
            CType(Ctl(f, "btnOK"), Button).PerformClick()
        End Using
        Assert.Equal(2, s("Compression"))
        Assert.True(s("RandomAccess"))
        Using f As New addins.gx_lpac.config
            f.Show()
            CType(Ctl(f, "cmbLPACCompression"), ComboBox).SelectedIndex = 0
            CType(Ctl(f, "btnCancel"), Button).PerformClick()
        End Using
        ' Cancel keeps the saved index 2.
        Assert.Equal(2, s("Compression"))
    End Sub

End Class
