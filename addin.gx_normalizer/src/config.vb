''' <summary>
''' Lets the user set the normalize percentage with a slider. On load it reads normalize/percent
''' from Tools\normalize.ini into the slider, and each slider change is mirrored in the label. Save
''' writes the slider value to the same key that CreateNormalizeRule reads and closes the form,
''' while Cancel closes it without writing.
''' </summary>
Public Class config

    Private Sub config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iniReader As New gx_iniReader.iniReader
        sldrPercent.Value = iniReader.ReadINIPara("normalize", "percent", My.Application.Info.DirectoryPath & "\" & "Tools" & "\normalize.ini")
    End Sub

    Private Sub sldrPercent_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sldrPercent.ValueChanged
        lblPercent.Text = sldrPercent.Value

    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim iniWriter As New gx_iniReader.iniReader
        iniWriter.WriteINIPara("normalize", "percent", sldrPercent.Value, My.Application.Info.DirectoryPath & "\" & "Tools" & "\normalize.ini")
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
