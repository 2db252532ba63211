Option Strict On
Public Class OggEncoderAddIn
    Implements AddIns.Interfaces.IPlugin

    ''' <summary>
    ''' Set once by Initialize and not read anywhere else in this class.
    ''' </summary>
    Private objHost As AddIns.Interfaces.IHost
    ''' <summary>
    ''' Source and destination paths set through the two properties before processFile runs; an
    ''' unset path joins into the command line as an empty string.
    ''' </summary>
    Private sFile As String
    Private dFile As String

    Public Sub Initialize(ByVal Host As AddIns.Interfaces.IHost) Implements AddIns.Interfaces.IPlugin.Initialize
        objHost = Host
    End Sub

    Public Function TypeOfAddIn() As String Implements AddIns.Interfaces.IPlugin.TypeOfAddIn
        Return "format"
    End Function

    Public ReadOnly Property Name() As String Implements AddIns.Interfaces.IPlugin.Name
        Get
            Return "PelraVex Transcoder OGG Vorbis AddIn"
        End Get
    End Property

    Public Property strSourceFile() As String Implements AddIns.Interfaces.IPlugin.strSourceFile
        Get
            Return sFile
        End Get
        Set(ByVal value As String)
            sFile = value
        End Set
    End Property

    Public Property strDestinationFile() As String Implements AddIns.Interfaces.IPlugin.strDestinationFile
        Get
            Return dFile
        End Get
        Set(ByVal value As String)
            dFile = value
        End Set
    End Property

    Public Function processFile() As Boolean Implements AddIns.Interfaces.IPlugin.processFile
        ' This turns off any active error handler, so a failure inside Process.Start reaches the
        ' caller as an exception.
        On Error GoTo 0
        ' Encoder options come first, then the quoted source and the quoted output after -o. For
        ' example, VBR with 64 and 192 gives " -m 64 -M 192  "in.wav" -o "out.ogg"".
        Dim cmdLine As String = CreateOGGRule() & " """ & sFile & """ -o """ & dFile & """"

        ' This blocks until the hidden encoder process exits, and the output is finished when the
        ' method returns.
        Dim p As Process = Process.Start(New ProcessStartInfo(My.Application.Info.DirectoryPath & "\Encoder\oggenc2.exe", cmdLine) With {.WindowStyle = ProcessWindowStyle.Hidden})
        ' ExitCode can be read only after the process has exited, so this wait must come before
        ' the Return.
        p.WaitForExit()

        ''Return the flag of success: the encoder's exit code 0
        Return p.ExitCode = 0
    End Function

    Public Function GetSuffix() As String Implements AddIns.Interfaces.IPlugin.GetSuffix
        ' The suffix is given without a leading dot.
        Return "ogg"
    End Function

    Public Sub ShowConfig() Implements AddIns.Interfaces.IPlugin.ShowConfig
        ' Show is modeless and returns at once; CreateOGGRule reads My.Settings on every call, so
        ' saved changes apply to the next processFile.
        Dim objConfig As New config
        objConfig.Show()

    End Sub

    Public Sub About() Implements AddIns.Interfaces.IPlugin.About
        Dim sAbout As String = "PelraVex Transcoder OGG Vorbis Addin" & Chr(10)
        sAbout += "(C) 2007,2012 by Max Muster" & Chr(10)
        sAbout += "All rights reserved" & Chr(10)

        MsgBox(sAbout, vbInformation, "About")
    End Sub

    Public Function GetFormatLong() As String Implements AddIns.Interfaces.IPlugin.GetFormatLong
        Return "Ogg Vorbis Audio (OGG)"
    End Function
    ''' <summary>
    ''' Create OGG Rule String
    ''' </summary>
    ''' <returns>Created string</returns>
    Private Function CreateOGGRule() As String

        Dim regelstring As String = ""
        ' The flags are tested one by one, so several option groups can be added together. If none
        ' is set, the string stays empty and the encoder uses its defaults.
        If My.Settings.VBR = True Then
            regelstring += " -m " & My.Settings.MinBitrate & " -M " & My.Settings.MaxBitrate & " "
        End If
        If My.Settings.CBR = True Then

            regelstring += " -b " & My.Settings.Bitrate & " "
        End If
        If My.Settings.Quality = True Then
            ' Each fragment is padded with spaces so it never runs into the next fragment.
            ' --managed is considered only when Quality is set.
            regelstring += " -q " & My.Settings.QualityBitrate & " "
            If My.Settings.Managed Then
                regelstring += " --managed "
            End If
        End If

        Return regelstring
    End Function

End Class
