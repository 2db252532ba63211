' Wraps the opusenc command-line encoder as a format plugin, for a host that sets the source and
' destination paths through the two properties and then calls processFile. processFile builds the
' encoder arguments from the stored settings via CreateOpusRule, adds both quoted paths, and runs
' the encoder from an Encoder folder under the application directory. Both paths must be set
' before processFile runs; the other members return fixed metadata or open windows.
Imports System.ComponentModel

Public Class OpusFormatPlugin
    Implements AddIns.Interfaces.IPlugin

    Dim objHost As AddIns.Interfaces.IHost
    Dim sFile As String
    Dim dFile As String

    Public Sub Initialize(ByVal Host As AddIns.Interfaces.IHost) Implements AddIns.Interfaces.IPlugin.Initialize
        objHost = Host
    End Sub

    Public Function TypeOfAddIn() As String Implements AddIns.Interfaces.IPlugin.TypeOfAddIn
        Return "format"
    End Function

    ReadOnly Property Name() As String Implements AddIns.Interfaces.IPlugin.Name
        Get
            Return "GermaniX Transcoder Opus AddIn"
        End Get
    End Property

    Public Property strSourceFile As String Implements AddIns.Interfaces.IPlugin.strSourceFile
        Set(ByVal value As String)
            sFile = value
        End Set
        Get
            Return sFile
        End Get
    End Property

    Public Property strDestinationFile As String Implements AddIns.Interfaces.IPlugin.strDestinationFile
        Set(ByVal value As String)
            dFile = value
        End Set
        Get
            Return dFile
        End Get
    End Property


    Public Function processFile() As Boolean Implements AddIns.Interfaces.IPlugin.processFile
        ' Any runtime error, such as a missing encoder, jumps to Ende and returns False.
        On Error GoTo Ende
        Dim sDir As String = My.Application.Info.DirectoryPath()
        ' With Bitrate 64 and only vbr set, the text begins " --bitrate 64  --vbr " and ends with
        ' the quoted source and destination, so paths containing spaces stay single arguments.
        Dim sCmd As String = CreateOpusRule() + " """ + sFile + """ """ + dFile + """"
        ' This blocks until the encoder exits; an exit code other than 0 gives False.
        Dim p As Process = Process.Start(New ProcessStartInfo(sDir + "\Encoder\opusenc.exe", sCmd) With {.WindowStyle = ProcessWindowStyle.Hidden})
        p.WaitForExit()
        Return p.ExitCode = 0
Ende:
        Return False
    End Function

    Public Function GetSuffix() As String Implements AddIns.Interfaces.IPlugin.GetSuffix
        Return "opus"
    End Function

    Public Sub ShowConfig() Implements AddIns.Interfaces.IPlugin.ShowConfig
        ' Show opens the form modeless, so each call creates another window and the host keeps
        ' running.
        Dim c As New config
        c.Show()
    End Sub

    Public Sub About() Implements AddIns.Interfaces.IPlugin.About
        Dim s As String = "GermaniX Transcoder Opus Addin" & vbLf
        s += "(C) 2012 by ZenvoFen" & vbLf
        s += "All rights reserved" & vbLf
        MsgBox(s, MsgBoxStyle.Information, "About")
    End Sub

    Public Function GetFormatLong() As String Implements AddIns.Interfaces.IPlugin.GetFormatLong
        Return "Opus (Opus)"
    End Function

    ''' <summary>
    ''' Options are emitted in a fixed order, each padded with spaces; bitrate, complexity,
    ''' framesize, expected loss and maximum delay are always included, and the rest depend on
    ''' boolean settings.
    ''' </summary>
    Private Function CreateOpusRule() As String
        Dim sRule = ""
        With My.Settings

            sRule += " --bitrate " & My.Settings.Bitrate & " "
            If .vbr = True Then
                sRule += " --vbr "
            End If
            ' cbr and hcbr both emit the same --hard-cbr option.
            If .cbr = True Then
                sRule += " --hard-cbr "
            End If
            If .cvbr = True Then
                sRule += " --cvbr "
            End If
            If .hcbr = True Then
                sRule += " --hard-cbr "
            End If

            sRule += " --comp " & .complexity & " "

            sRule += " --framesize " + .framesize + " "
            sRule += " --expect-loss " & .expectloss & " "
            sRule += " --max-delay " & .max_delay & " "
            If .downmix_mono = True Then
                sRule += " --downmix-mono "
            End If

            ' This is compared with 0 rather than True, so any nonzero value adds the option.
            If .downmix_stereo <> 0 Then
                sRule += " --downmix-stereo "
            End If

        End With
Ende:
        Return sRule
    End Function

End Class
