''' <summary>
''' Edits the WMA settings that WmaTranscoderPlugin.processFile reads: the VBR or CBR mode, the VBR
''' quality text, the CBR bitrate, the sample rate and mono. Load fills the controls from
''' My.Settings. One handler enables only the group of the selected mode. Save writes the controls
''' back, persists them and closes the form, while Cancel closes without saving.
''' </summary>
Public Class config
    Private Sub config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        optVBR.Checked = My.Settings.WMA_VBR
        optCBR.Checked = My.Settings.WMA_CBR
        ' The VBR text must be one of the six list entries that processFile knows.
        cmbVBRBitrates.SelectedItem = My.Settings.WMA_VBRBitrates
        cmbCBRBitrates.Text = My.Settings.WMA_CBRBitrates
        cmbFrequency.Text = My.Settings.WMA_Frequency
        chkMono.Checked = My.Settings.WMA_Mono
    End Sub

    Private Sub optVBR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optVBR.CheckedChanged, optCBR.CheckedChanged
        groupVBR.Enabled = optVBR.Checked
        groupCBR.Enabled = optCBR.Checked
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' processFile checks WMA_VBR and WMA_CBR separately and opens the encoder for each one
        ' that is set.
        My.Settings.WMA_VBR = optVBR.Checked
        My.Settings.WMA_CBR = optCBR.Checked
        My.Settings.WMA_VBRBitrates = cmbVBRBitrates.Text
        ' Bits per second, as BASS_WMA_EncodeOpenFile takes them.
        My.Settings.WMA_CBRBitrates = cmbCBRBitrates.Text
        ' processFile passes this value to the encoder as its sample rate.
        My.Settings.WMA_Frequency = cmbFrequency.Text
        My.Settings.WMA_Mono = chkMono.Checked

        My.Settings.Save()
        Me.Close()
    End Sub
End Class
