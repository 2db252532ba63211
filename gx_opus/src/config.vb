''' <summary>
''' Shows the Opus encoder options on a form. On load, each control is filled from My.Settings, and
''' Save writes the controls back and persists them. The plugin's CreateOpusRule reads the same
''' settings when it builds the encoder's command line.
''' </summary>
Public Class config

    Private Sub config_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        numBitrate.Value = My.Settings.Bitrate
        optVBR.Checked = My.Settings.vbr
        optCBR.Checked = My.Settings.cbr
        optCVBR.Checked = My.Settings.cvbr
        optHCBR.Checked = My.Settings.hcbr
        numComplexity.Value = My.Settings.complexity
        cmbFramesize.SelectedItem = My.Settings.framesize
        numExpectLoss.Value = My.Settings.expectloss
        numMaxDelay.Value = My.Settings.max_delay
        chkDownmixMono.Checked = My.Settings.downmix_mono
        chkDownmixStereo.Checked = My.Settings.downmix_stereo
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Nothing is written back, so any edits made on the form are dropped.
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        My.Settings.Bitrate = numBitrate.Value
        My.Settings.vbr = optVBR.Checked
        My.Settings.cbr = optCBR.Checked
        My.Settings.cvbr = optCVBR.Checked
        My.Settings.hcbr = optHCBR.Checked
        My.Settings.complexity = numComplexity.Value
        ' The combo box's Text is stored, not SelectedItem, so the saved value is whatever the box
        ' shows.
        My.Settings.framesize = cmbFramesize.Text
        My.Settings.expectloss = numExpectLoss.Value
        My.Settings.max_delay = numMaxDelay.Value
        My.Settings.downmix_mono = chkDownmixMono.Checked
        My.Settings.downmix_stereo = chkDownmixStereo.Checked
        ' Without Save, the new values would last only for the current session.
        My.Settings.Save()
        Me.Close()
    End Sub
End Class
