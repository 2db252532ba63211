''' <summary>
''' Loads four saved tagging options (cover art, lyrics, extra comment flag and its text) into the
''' form's controls; Save writes them back and persists them, while Cancel closes without changing
''' them.
''' </summary>
Public Class config

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Closing here keeps the last saved values, because only the Save handler writes to
        ' My.Settings.
        Me.Close()
    End Sub

    Private Sub config_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkCoverArt.Checked = My.Settings.CovertArt
        chkExtraComment.Checked = My.Settings.Comment
        txtExtraComment.Text = My.Settings.CommentText
        chkLyrics.Checked = My.Settings.Lyrics
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        My.Settings.Lyrics = chkLyrics.Checked
        My.Settings.CovertArt = chkCoverArt.Checked
        My.Settings.CommentText = txtExtraComment.Text
        My.Settings.Comment = chkExtraComment.Checked
        ' Persists the assigned values so the next Load shows them.
        My.Settings.Save()
        Me.Close()
    End Sub
End Class
