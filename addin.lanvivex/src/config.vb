''' <summary>
''' Lets the user view and change the encoder's bitrate settings on a form that copies values
''' between My.Settings and its controls. Load fills every control from the stored settings. The
''' three option buttons share one handler that enables only the matching group. Save writes every
''' control back, persists the settings and closes the form. Cancel closes without writing anything,
''' so edits made on the form are dropped.
''' </summary>
Public Class config

    Private Sub config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        numMinBitrate.Value = My.Settings.MinBitrate
        numMaxBitrate.Value = My.Settings.MaxBitrate
        numBitrate.Value = My.Settings.Bitrate
        ' Setting the slider's Value raises ValueChanged when it differs, so the quality label is
        ' filled here without its own assignment.
        sldrQuality.Value = My.Settings.QualityBitrate
        chkManaged.Checked = My.Settings.Managed
        ' Setting Checked raises CheckedChanged when the value changes, which runs
        ' opt_CheckedChanged and enables only the group of the stored mode.
        optVBR.Checked = My.Settings.VBR
        optCBR.Checked = My.Settings.CBR
        optQuality.Checked = My.Settings.Quality
    End Sub

    Private Sub opt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optVBR.CheckedChanged, optCBR.CheckedChanged, optQuality.CheckedChanged
        groupVBR.Enabled = optVBR.Checked
        groupCBR.Enabled = optCBR.Checked
        groupQuality.Enabled = optQuality.Checked
    End Sub

    Private Sub sldrQuality_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sldrQuality.ValueChanged
        lblQuality.Text = sldrQuality.Value
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        My.Settings.VBR = optVBR.Checked
        My.Settings.CBR = optCBR.Checked
        My.Settings.Quality = optQuality.Checked
        My.Settings.MinBitrate = numMinBitrate.Value
        My.Settings.MaxBitrate = numMaxBitrate.Value
        My.Settings.Bitrate = numBitrate.Value
        My.Settings.QualityBitrate = sldrQuality.Value
        My.Settings.Managed = chkManaged.Checked

        My.Settings.Save()
        Me.Close()
    End Sub
End Class
