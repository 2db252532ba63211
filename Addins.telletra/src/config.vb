''' <summary>
''' A settings dialog that chooses between two encoding modes, a constant-bitrate slider and a
''' quality slider, and persists the choice in My.Settings. On load it copies the stored values into
''' the controls, and checking a radio button raises the handlers that enable only the matching
''' group. Save writes the slider positions and mode back and calls My.Settings.Save. Cancel just
''' closes the form, so any edits are dropped.
''' </summary>
Public Class config
    Private Sub sldrCBR_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sldrCBR.ValueChanged
        ' The label shows the mapped value, not the slider position; for example, position 9 shows
        ' 128.
        lblCBR.Text = GetBitrate(sldrCBR.Value)
    End Sub
    Private Sub sldrQuality_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles sldrQuality.Scroll
        lblQuality.Text = sldrQuality.Value
    End Sub
    ''' <summary>
    ''' Maps positions 1 to 19 onto a rising table from 32 to 640. Any other position reaches no
    ''' Return, so the function gives the Long default of 0.
    ''' </summary>
    Function GetBitrate(ByVal m As Long) As Long
        Select Case m
            Case 1
                Return 32
            Case 2
                Return 40
            Case 3
                Return 48
            Case 4
                Return 56
            Case 5
                Return 64
            Case 6
                Return 80
            Case 7
                Return 96
            Case 8
                Return 112
            Case 9
                Return 128
            Case 10
                Return 160
            Case 11
                Return 192
            Case 12
                Return 224
            Case 13
                Return 256
            Case 14
                Return 320
            Case 15
                Return 384
            Case 16
                Return 448
            Case 17
                Return 512
            Case 18
                Return 576
            Case 19
                Return 640
        End Select
    End Function

    Private Sub config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sldrCBR.Value = My.Settings.CBR
        sldrQuality.Value = My.Settings.Quality
        ' Only a stored 1 selects the constant-bitrate mode; any other value, including 2, falls
        ' to quality. Setting Checked raises CheckedChanged, which sets which group is enabled.
        Select Case My.Settings.Mode
            Case 1
                optCBR.Checked = True
            Case Else
                optQuality.Checked = True
        End Select
    End Sub

    Private Sub optCBR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCBR.CheckedChanged
        If optCBR.Checked = True Then
            groupCBR.Enabled = True
            groupQuality.Enabled = False
        Else
            groupCBR.Enabled = False
            groupQuality.Enabled = True
        End If
    End Sub

    Private Sub optQuality_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optQuality.CheckedChanged
        ' Both handlers test optCBR, so whichever radio button fires, the groups end in the same
        ' state.
        If optCBR.Checked = True Then
            groupCBR.Enabled = True
            groupQuality.Enabled = False
        Else
            groupCBR.Enabled = False
            groupQuality.Enabled = True
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'CBR
        My.Settings.CBR = sldrCBR.Value
        'Quality
        My.Settings.Quality = sldrQuality.Value
        'Mode
        If optCBR.Checked = True Then
            ' These codes match the Case 1 and Case Else branches in config_Load.
            My.Settings.Mode = 1
        Else
            My.Settings.Mode = 2
        End If

        My.Settings.Save()
        Me.Close()
    End Sub
End Class
