' Edits the wavegain settings kept in Tools\wavegain.ini under the application directory, all in
' the "wavegain" section. On load, each stored key is read and shown in the matching option
' buttons, check boxes or numeric field. Save maps the controls back to integers, writes all five
' keys and closes the form. Cancel closes it without writing anything.
Imports gx_iniReader
Public Class config

    Private Sub config_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myiniReader As New iniReader
        Dim myfile As String = My.Application.Info.DirectoryPath & "\Tools\wavegain.ini"

        ' Dither is stored as 0 to 4, one value per option button; any other stored value selects
        ' the first button.
        Dim dither As Long
        dither = myiniReader.ReadINIPara("wavegain", "dither", myfile)
        Select Case dither
            Case 0
                optDither0.Checked = True
            Case 1
                optDither1.Checked = True
            Case 2
                optDither2.Checked = True
            Case 3
                optDither3.Checked = True
            Case 4
                optDither4.Checked = True
            Case Else
                optDither0.Checked = True
        End Select

        ' Only a stored 1 ticks the box; any other value leaves it clear, and the 6dblimiter key
        ' below is handled the same way.
        Dim clipping As Long = myiniReader.ReadINIPara("wavegain", "clipping", myfile)
        Select Case clipping
            Case 1
                chkClipping.Checked = True
            Case Else
                chkClipping.Checked = False
        End Select

        ' A stored 1 means album gain; anything else falls back to track gain.
        Dim gaintype As Long = myiniReader.ReadINIPara("wavegain", "gaintype", myfile)
        Select Case gaintype
            Case 1
                optGainTypeAlbum.Checked = True
            Case Else
                optGainTypeTrack.Checked = True
        End Select

        ' Extra gain is stored in tenths, so a stored 25 shows as 2.5.
        Dim extragain As Double = myiniReader.ReadINIPara("wavegain", "extragain", myfile)
        numExtraGain.Value = CDec(extragain / 10)

        Dim limiter As Long = myiniReader.ReadINIPara("wavegain", "6dblimiter", myfile)
        Select Case limiter
            Case 1
                chk6DBHardLimiter.Checked = True
            Case Else
                chk6DBHardLimiter.Checked = False
        End Select

    End Sub

    ''' <summary>
    ''' Closing here writes nothing, so any edits are dropped.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        Dim myiniReader As New iniReader
        Dim myfile As String = My.Application.Info.DirectoryPath & "\Tools\wavegain.ini"

        ' Each later check overwrites the earlier ones, so if no button is checked the value stays
        ' 0.
        Dim dither As Long = 0
        If optDither0.Checked = True Then dither = 0
        If optDither1.Checked = True Then dither = 1
        If optDither2.Checked = True Then dither = 2
        If optDither3.Checked = True Then dither = 3
        If optDither4.Checked = True Then dither = 4

        myiniReader.WriteINIPara("wavegain", "dither", dither, myfile)

        Dim clipping As Long = 0
        If chkClipping.Checked = False Then
            clipping = 0
        Else
            clipping = 1
        End If
        myiniReader.WriteINIPara("wavegain", "clipping", clipping, myfile)

        Dim gaintype As Long = 0
        If optGainTypeAlbum.Checked = True Then gaintype = 1
        ' Track is tested last, so it wins if both buttons are somehow checked.
        If optGainTypeTrack.Checked = True Then gaintype = 0
        myiniReader.WriteINIPara("wavegain", "gaintype", gaintype, myfile)

        ' Multiplying by 10 reverses the load scaling, so 2.5 is written as 25; CLng rounds any
        ' finer fraction to a whole number.
        myiniReader.WriteINIPara("wavegain", "extragain", CLng(numExtraGain.Value * 10), myfile)

        Dim limiter As Long = 0
        If chk6DBHardLimiter.Checked = True Then limiter = 1 Else limiter = 0
        myiniReader.WriteINIPara("wavegain", "6dblimiter", limiter, myfile)

        Me.Close()

    End Sub
End Class
