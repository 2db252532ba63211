''' <summary>
''' Edits the FLAC encoder settings that FlacPlugin's CreateFlacRules reads: config_Load copies each
''' stored setting into its checkbox or slider, btnSave_Click writes them all back and saves, and
''' btnCancel_Click closes without writing anything.
''' </summary>
Public Class config
    Private Sub sldrCompression_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sldrCompression.ValueChanged
        ' This also runs when config_Load changes the slider, which keeps the label in step with
        ' the stored level.
        lblCompression.Text = sldrCompression.Value
    End Sub

    Private Sub config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkVerify.Checked = My.Settings.FLAC_Verify
        chkAdaptive.Checked = My.Settings.FLAC_Adaptive
        chkExhaustive.Checked = My.Settings.FLAC_Exhaustive
        chkReplayGain.Checked = My.Settings.FLAC_ReplayGain
        chkNonSubSetFiles.Checked = My.Settings.FLAC_NonSubSetFiles
        chkTryModSide.Checked = My.Settings.FLAC_TryModSide
        ' A stored level outside the slider's Minimum to Maximum range makes this assignment
        ' throw.
        sldrCompression.Value = My.Settings.FLACCompression
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        My.Settings.FLAC_Verify = chkVerify.Checked
        My.Settings.FLAC_Adaptive = chkAdaptive.Checked
        My.Settings.FLAC_Exhaustive = chkExhaustive.Checked
        My.Settings.FLAC_ReplayGain = chkReplayGain.Checked
        My.Settings.FLAC_NonSubSetFiles = chkNonSubSetFiles.Checked
        My.Settings.FLAC_TryModSide = chkTryModSide.Checked
        My.Settings.FLACCompression = sldrCompression.Value

        ' CreateFlacRules reads My.Settings on every call, so the next processFile uses these
        ' values.
        My.Settings.Save()
        Me.Close()
    End Sub
End Class
