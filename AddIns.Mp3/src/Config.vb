''' <summary>
''' A settings dialog for MP3 encoding options: on load it copies the stored values from My.Settings
''' into the radio buttons, combo boxes and slider, and OK writes them back, saves and closes, while
''' Cancel closes without saving. Four radio buttons pick a mode (VBR, CBR, ABR or preset), and each
''' one's CheckedChanged handler enables only the matching group box. Bitrates are kept as text,
''' qualities, channels and preset as list indexes, and the ABR bitrate as the slider value, which
''' is mirrored into a label.
''' </summary>
Public Class config

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Setting a stored True here raises that button's CheckedChanged handler, so the matching
        ' group is enabled without separate code.
        optVBR.Checked = My.Settings.MP3_VBR
        optCBR.Checked = My.Settings.MP3_CBR
        optABR.Checked = My.Settings.MP3_ABR
        optPreset.Checked = My.Settings.MP3_Preset

        cmbCBRBitrate.Text = My.Settings.MP3_CBRBitrate
        cmbVBRBitrate.Text = My.Settings.MP3_VBRBitrate
        ' These are stored as positions, so they stay meaningful only while the item order in each
        ' list is unchanged.
        cmbVBRQuality.SelectedIndex = My.Settings.MP3_VBRQuality
        cmbCBRQuality.SelectedIndex = My.Settings.MP3_CBRQuality
        ' When this changes the slider's value, ValueChanged refreshes the label as well.
        sldrABRBitrate.Value = My.Settings.MP3_ABRBitrate
        cmbChannels.SelectedIndex = My.Settings.MP3_Channels
        cmbPreset.SelectedIndex = My.Settings.Mp3_PresetValue


    End Sub

    Private Sub optVBR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optVBR.CheckedChanged
        ' Only the checked case acts; when a button is unchecked, the newly checked button's
        ' handler has already set all four groups.
        If optVBR.Checked = True Then
            groupVBR.Enabled = True
            groupCBR.Enabled = False
            groupABR.Enabled = False
            groupPreset.Enabled = False
        End If
    End Sub

    Private Sub optPreset_CheckedChanged(sender As Object, e As EventArgs) Handles optPreset.CheckedChanged
        If optPreset.Checked = True Then
            groupVBR.Enabled = False
            groupCBR.Enabled = False
            groupABR.Enabled = False
            groupPreset.Enabled = True
        End If
    End Sub

    Private Sub optCBR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCBR.CheckedChanged
        If optCBR.Checked = True Then
            groupVBR.Enabled = False
            groupCBR.Enabled = True
            groupABR.Enabled = False
            groupPreset.Enabled = False
        End If
    End Sub

    Private Sub optABR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optABR.CheckedChanged
        If optABR.Checked = True Then
            groupVBR.Enabled = False
            groupCBR.Enabled = False
            groupABR.Enabled = True
            groupPreset.Enabled = False
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        My.Settings.MP3_VBR = optVBR.Checked
        My.Settings.MP3_CBR = optCBR.Checked
        My.Settings.MP3_ABR = optABR.Checked
        My.Settings.MP3_Preset = optPreset.Checked

        ' Bitrates are saved as the combo text, so a typed value that is not in the list is kept
        ' as typed.
        My.Settings.MP3_CBRBitrate = cmbCBRBitrate.Text
        My.Settings.MP3_VBRBitrate = cmbVBRBitrate.Text
        My.Settings.MP3_VBRQuality = cmbVBRQuality.SelectedIndex
        My.Settings.MP3_CBRQuality = cmbCBRQuality.SelectedIndex
        My.Settings.MP3_ABRBitrate = sldrABRBitrate.Value
        My.Settings.MP3_Channels = cmbChannels.SelectedIndex
        My.Settings.Mp3_PresetValue = cmbPreset.SelectedIndex

        ' Without Save, the new values last only for the current session.
        My.Settings.Save()

        Me.Close()

    End Sub

    Private Sub sldrABRBitrate_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles sldrABRBitrate.Scroll
        lblABRBitrate.Text = sldrABRBitrate.Value
    End Sub

    ''' <summary>
    ''' Unlike Scroll, this also runs for values set in code, such as on load.
    ''' </summary>
    Private Sub sldrABRBitrate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sldrABRBitrate.ValueChanged
        lblABRBitrate.Text = sldrABRBitrate.Value
    End Sub

End Class
