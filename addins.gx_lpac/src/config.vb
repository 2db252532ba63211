''' <summary>
''' Dialog for LPAC encoder options. On load it copies the saved user settings into its controls. OK
''' writes the controls back, saves them and closes. Cancel just closes, so any edits are discarded.
''' </summary>
Public Class config

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        With My.Settings
            .Compression = cmbLPACCompression.SelectedIndex
            .Check = chkLPACCheckAccurateDecoding.Checked
            .IndStereo = chkLPACIndependentStereoCoding.Checked
            .RandomAccess = chkLPACRandomAccess.Checked
            .Priority = tbPriority.Value
            ' Save persists the values; without it the changes would last only for the current
            ' session.
            .Save()
        End With

        Me.Close()
    End Sub

    Private Sub config_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With My.Settings
            ' The stored compression value is used as a list index, so it must fall within the
            ' combo box's item range.
            cmbLPACCompression.SelectedIndex = .Compression
            chkLPACCheckAccurateDecoding.Checked = .Check
            chkLPACIndependentStereoCoding.Checked = .IndStereo
            chkLPACRandomAccess.Checked = .RandomAccess
            tbPriority.Value = .Priority
        End With
    End Sub
End Class
