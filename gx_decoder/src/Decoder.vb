' Wraps a clsDecoder instance: callers set srcFile and desFile first, then processFile hands both
' paths to its initDecoder and returns that Boolean unchanged. Each Progress event from that
' instance is relayed through rEvent and re-raised as fProgress with the same value.
Imports Un4seen.Bass
Imports gx_decoder.modLPAC
Public Class Decoder

    Private sFile As String
    Private dFile As String


    Private WithEvents clsDec As New clsDecoder

    Public Event fProgress(ByVal intProgress As Integer)


    Public Property srcFile() As String
        Get
            Return sFile
        End Get
        Set(ByVal value As String)
            sFile = value
        End Set
    End Property
    Public Property desFile() As String
        Get
            Return dFile
        End Get
        Set(ByVal value As String)
            dFile = value
        End Set
    End Property

    Public Function processFile() As Boolean
        processFile = clsDec.initDecoder(sFile, dFile)
    End Function

    Public Function GetVersion() As String
        Return My.Application.Info.Version.ToString
    End Function

    Private Sub clsDec_Progress(ByVal intProgress As Integer) Handles clsDec.Progress
        rEvent(intProgress)
    End Sub

    ''' <summary>
    ''' Public, so outside code can also raise fProgress directly.
    ''' </summary>
    Public Sub rEvent(ByVal intProgress As Integer)

        RaiseEvent fProgress(intProgress)

    End Sub


End Class
