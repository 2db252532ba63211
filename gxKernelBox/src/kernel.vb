Public Class Kernel
    ''' <summary>
    ''' Value structure filled and returned by GetKernelInfo, holding the supported component
    ''' versions and the public and private flags; the three gxt fields together form one
    ''' major.minor.revision triple.
    ''' </summary>
    Structure KernelInterface
        Public version As String
        Public copyright As String
        Public _date As String
        Public _public As Boolean
        Public _private As Boolean
        Public gxt_version_support_major As Long
        Public gxt_version_support_minor As Long
        Public gxt_version_support_revision As Long
        Public decoder_lib_version_support As String
        Public bass_net_version_support As Long
    End Structure

    Function GetKernelInfo() As KernelInterface
        Dim kernel_output As New KernelInterface
        kernel_output.bass_net_version_support = 4910
        kernel_output.copyright = "(c) 2013 Example Software, John Doe, All rights reserved."
        ' The numeric literal becomes the text "341" through implicit conversion, because this
        ' field is a String.
        kernel_output.decoder_lib_version_support = 341
        ' Major, minor and revision together read as 8.8.0.
        kernel_output.gxt_version_support_major = 8
        kernel_output.gxt_version_support_minor = 8
        kernel_output.gxt_version_support_revision = 0
        ' Set to the current local time at each call and formatted by the current culture, so two
        ' calls can return different values.
        kernel_output._date = Now.ToString
        kernel_output._private = False
        kernel_output._public = True
        Return kernel_output
    End Function

    Sub CalculateProcessTimer()

    End Sub

    Sub ProcessInterfaceHandler()

    End Sub

    Sub PeakAnalyzer()

    End Sub

    Sub ReplayGainAnalyzer()

    End Sub

    Sub AlbumGainAnalyzer()

    End Sub
End Class
