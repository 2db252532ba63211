''' <summary>
''' Checks the FLAC add-in through IPlugin and checks its config form. It decodes the add-in's
''' output back with the flac tool, compares file sizes across compression levels and the non-subset
''' setting, and drives the form's controls by name. The tests change the same My.Settings instance
''' the add-in and its form read, so every value they set stays in place for later tests.
''' </summary>
Public Class FlacTests

    ''' <summary>
    ''' processFile must succeed before the destination path is handed back.
    ''' </summary>
    Function Encode(ByVal src As String, ByVal name As String) As String
        Dim addin As AddIns.Interfaces.IPlugin = New Addns.gx_flac.FlacPlugin
        addin.strSourceFile = src
        addin.strDestinationFile = Scratch(name)
        Assert.True(addin.processFile())
        Return addin.strDestinationFile
    End Function

    <Fact>
    Sub ProcessFileEncodesLosslessFlac()
        Dim src As String = MakeWav("flac-in.wav")
        Dim back As String = Scratch("flac-back.wav")
        Run("flac", "-d -s -f """ & Encode(src, "flac-out.flac") & """ -o """ & back & """")
        ' The decoded file must match the source byte for byte, header included.
        Assert.Equal(File.ReadAllBytes(src), File.ReadAllBytes(back))
    End Sub

    <Fact>
    Sub CompressionLevelReachesTheEncoder()
        Dim s As ApplicationSettingsBase = SettingsOf(GetType(Addns.gx_flac.FlacPlugin))
        Dim src As String = MakeWav("flac-level.wav")
        ' The level is changed between the two encodes of one tone, and the strictly smaller size
        ' at level 8 shows that the setting reached the encoder.
        s("FLACCompression") = 0
        Dim fast As Long = New FileInfo(Encode(src, "flac-0.flac")).Length
        s("FLACCompression") = 8
        Assert.True(New FileInfo(Encode(src, "flac-8.flac")).Length < fast)
    End Sub

    <Fact>
    Sub NonSubsetFilesCompressAsWellAsSubsetOnes()
        Dim s As ApplicationSettingsBase = SettingsOf(GetType(Addns.gx_flac.FlacPlugin))
        Dim src As String = MakeWav("flac-lax.wav")
        s("FLACCompression") = 8
        Dim subset As Long = New FileInfo(Encode(src, "flac-subset.flac")).Length
        s("FLAC_NonSubSetFiles") = True
        ' Finally turns non-subset back off even when the assert fails, because the setting is
        ' shared. The check uses "<=" since a looser stream need not come out smaller.
        Try
            Assert.True(New FileInfo(Encode(src, "flac-lax.flac")).Length <= subset)
        Finally
            s("FLAC_NonSubSetFiles") = False
        End Try
    End Sub

    <Fact>
    Sub ConfigLoadsAndSavesItsSettings()
        Dim s As ApplicationSettingsBase = SettingsOf(GetType(Addns.gx_flac.config))
        ' Both values are set to ones different from the form's later input, so the checks can
        ' tell a loaded value from a saved one.
        s("FLAC_Verify") = False
        s("FLACCompression") = 5
        Using f As New Addns.gx_flac.config
            f.Show()
            Assert.False(CType(Ctl(f, "chkVerify"), CheckBox).Checked)
            Assert.Equal(5, CType(Ctl(f, "sldrCompression"), TrackBar).Value)
            CType(Ctl(f, "chkVerify"), CheckBox).Checked = True
            CType(Ctl(f, "sldrCompression"), TrackBar).Value = 8
            CType(Ctl(f, "btnSave"), Button).PerformClick()
        End Using
        ' Save has written the changed checkbox and slider back to the settings.
        Assert.True(s("FLAC_Verify"))
        Assert.Equal(8, s("FLACCompression"))
        Using f As New Addns.gx_flac.config
            f.Show()
            CType(Ctl(f, "sldrCompression"), TrackBar).Value = 1
            CType(Ctl(f, "btnCancel"), Button).PerformClick()
        End Using
        ' Cancel must drop the slider change to 1 and keep the saved 8.
        Assert.Equal(8, s("FLACCompression"))
    End Sub

End Class
