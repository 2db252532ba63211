''' <summary>
''' Settings dialog for the QAAC encoder. On load it maps the stored mode (0 to 3) to a radio button
''' and fills in the quality, the two bitrates and the HE-AAC box. OK writes everything back, saves
''' and closes, while Cancel closes without saving. The radio handlers switch between the TVBR and
''' CBR bitrate groups, and TVBR keeps HE-AAC unchecked.
''' </summary>
Public Class config

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stored modes are 0 for ABR, 1 for TVBR, 2 for CBVR and 3 for CBR. Any other value leaves
        ' the radio buttons as designed.
        Select Case My.Settings.QAAC_Mode
            Case 0
                optABR.Checked = True
            Case 1
                optTVBR.Checked = True
            Case 2
                optCBVR.Checked = True
            Case 3
                optCBR.Checked = True
        End Select

        'Load General Config
        cmbQuality.SelectedIndex = My.Settings.QAAC_EncodingQuality
        ' A numeric control throws if the stored value is outside its Minimum to Maximum range, so
        ' saved bitrates must fit the ranges set on these controls.
        numCBR.Value = My.Settings.QAAC_Bitrate
        numTVBR.Value = My.Settings.QAAV_TVBR_Bitrate
        ' If this turns the box on while TVBR is selected, its change handler clears it again.
        chkHEAAC.Checked = My.Settings.QAAC_HE_AAC

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With My.Settings
            'Save mode config
            If optABR.Checked = True Then .QAAC_Mode = 0
            If optTVBR.Checked = True Then .QAAC_Mode = 1
            If optCBVR.Checked = True Then .QAAC_Mode = 2
            If optCBR.Checked = True Then .QAAC_Mode = 3

            'Save general config
            My.Settings.QAAC_HE_AAC = chkHEAAC.Checked
            My.Settings.QAAC_Bitrate = numCBR.Value
            My.Settings.QAAV_TVBR_Bitrate = numTVBR.Value
            My.Settings.QAAC_EncodingQuality = cmbQuality.SelectedIndex
            ' Without Save, the changes last only for this run of the application.
            .Save()


        End With
        Me.Close()
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub optTVBR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTVBR.CheckedChanged
        ' CheckedChanged also fires when an option is unchecked, so the Checked test keeps the
        ' handler from acting when the option is turned off.
        If optTVBR.Checked Then
            chkHEAAC.Checked = False
            groupTVBR.Enabled = True
            groupCBR.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' ABR, CBVR and CBR all share the CBR bitrate group, so their handlers toggle the groups the
    ''' same way.
    ''' </summary>
    Private Sub optABR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optABR.CheckedChanged
        If optABR.Checked Then
            groupTVBR.Enabled = False
            groupCBR.Enabled = True
        End If

    End Sub

    Private Sub optCBVR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCBVR.CheckedChanged
        If optCBVR.Checked Then
            groupTVBR.Enabled = False
            groupCBR.Enabled = True
        End If

    End Sub

    Private Sub optCBR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCBR.CheckedChanged
        If optCBR.Checked Then
            groupTVBR.Enabled = False
            groupCBR.Enabled = True
        End If

    End Sub

    Private Sub chkHEAAC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHEAAC.CheckedChanged
        ' Clearing the box here fires this handler once more, but setting False again changes
        ' nothing, so it does not loop.
        If optTVBR.Checked = True Then chkHEAAC.Checked = False 'HE-AACv2 NOT Working on TVBR With QAAC. 
    End Sub
End Class
