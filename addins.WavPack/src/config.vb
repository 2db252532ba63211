''' <summary>
''' Edits the WavPack settings that WavPackPlugin.CreateWVRules turns into encoder switches. Load
''' copies each stored setting into its control. The hybrid checkbox enables or disables the panel
''' of hybrid-only options. Save writes every control back, persists the settings and closes the
''' form, while Cancel closes without saving. The plugin reads My.Settings each time it processes a
''' file, so saved changes apply to the next conversion.
''' </summary>
Public Class config

    Private Sub config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A change to Checked here raises CheckedChanged, which brings panelHybrid's enabled state
        ' in line with the stored setting.
        chkHybridCompression.Checked = My.Settings.WVEnableHybridCompression
        numKbps.Value = My.Settings.WVKbps
        chkNoiseShaping.Checked = My.Settings.WVNoiseShapingOverride
        chkCalculatePeak.Checked = My.Settings.WVCalculatePeak
        chkCorrectionFile.Checked = My.Settings.WVCreateCorrectionFile
        chkMaximumHybrid.Checked = My.Settings.WVMaximumHybridCompression
        chkFastMode.Checked = My.Settings.WVFastMode
        chkLowPriority.Checked = My.Settings.WVRunAtLowPriority
    End Sub

    Private Sub chkHybridCompression_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHybridCompression.CheckedChanged
        ' The panel is only disabled, not cleared, so the hybrid sub-options keep their state and
        ' are still saved; CreateWVRules skips them while hybrid is off.
        panelHybrid.Enabled = chkHybridCompression.Checked
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        My.Settings.WVEnableHybridCompression = chkHybridCompression.Checked
        My.Settings.WVKbps = numKbps.Value
        My.Settings.WVNoiseShapingOverride = chkNoiseShaping.Checked
        My.Settings.WVCalculatePeak = chkCalculatePeak.Checked
        My.Settings.WVCreateCorrectionFile = chkCorrectionFile.Checked
        My.Settings.WVMaximumHybridCompression = chkMaximumHybrid.Checked
        My.Settings.WVFastMode = chkFastMode.Checked
        My.Settings.WVRunAtLowPriority = chkLowPriority.Checked

        My.Settings.Save()
        Me.Close()
    End Sub
End Class
