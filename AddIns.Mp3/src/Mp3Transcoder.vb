' Converts an audio source file to MP3 by running the external LAME encoder as a format add-in.
' The host passes itself to Initialize, sets the source and destination paths through the two path
' properties, and then calls processFile. That call builds a command line from user settings in
' CreateMP3Rule, appends both quoted paths and waits for the encoder process to finish. The other
' members report the add-in kind, file suffix and format description, and show the configuration
' and about dialogs.
Imports AddIns
Imports AddIns.Interfaces
Imports Un4seen.Bass
Imports System.Windows.Forms


Public Class Mp3Transcoder
    Implements AddIns.Interfaces.IPlugin
    Private objHost As AddIns.Interfaces.IHost
    Private sFile As String
    Private dFile As String


    Public Sub Initialize(ByVal Host As Interfaces.IHost) Implements Interfaces.IPlugin.Initialize
        Me.objHost = Host
        BassNet.Registration("jan.muster@fabrikam.example", "YOUR-BASS-REGISTRATION-KEY")
        ' Beim Initialisieren wird der Host übergeben, um auf Settings und Funktionen zugreifen zu können.
    End Sub

    Public Function TypeOfAddIn() As String Implements Interfaces.IPlugin.TypeOfAddIn
        Return "format"
    End Function

    Public ReadOnly Property Name() As String Implements Interfaces.IPlugin.Name
        Get
            Return "Fabrikam Transcoder MP3 AddIn"
        End Get
    End Property

    ''' <summary>
    ''' Stored unchanged with no check; processFile puts it into the encoder command line as it is.
    ''' </summary>
    Public Property strSourceFile() As String Implements Interfaces.IPlugin.strSourceFile
        Get
            Return sFile
        End Get
        Set(ByVal value As String)
            sFile = value
        End Set
    End Property

    Public Property strDestinationFile() As String Implements Interfaces.IPlugin.strDestinationFile
        Get
            Return dFile
        End Get
        Set(ByVal value As String)
            dFile = value
        End Set
    End Property
    Public Function processFile() As Boolean Implements Interfaces.IPlugin.processFile
On Error GoTo processFileErr
        ' Each path is wrapped in quotes so a path with spaces stays one argument. For example,
        ' preset 1 with in.wav and out.mp3 gives " --preset standard  "in.wav" "out.mp3"".
        Dim RuleString = CreateMP3Rule() & " """ & sFile & """ """ & dFile & """"
        ' Blocks until the encoder exits, so the destination file is complete before True is
        ' returned; an exit code other than 0 gives False.
        Dim p As Process = Process.Start(New ProcessStartInfo(My.Application.Info.DirectoryPath & "\Encoder\lame.exe", RuleString) With {.WindowStyle = ProcessWindowStyle.Hidden})
        p.WaitForExit()
        Return p.ExitCode = 0
' Reached only when a statement above raises an error, for example when lame.exe is missing from
' the Encoder folder under the application directory. The error text is shown and False is
' returned.
processFileErr:
        MsgBox("Fehler in: processFile: " & Err.Description)
        Return False
    End Function

    Public Function GetSuffix() As String Implements Interfaces.IPlugin.GetSuffix
        Return "mp3"
    End Function

    Public Sub ShowConfig() Implements Interfaces.IPlugin.ShowConfig
        Dim myfrm As New config

        myfrm.Show()
    End Sub

    Public Sub About() Implements Interfaces.IPlugin.About
        Dim msg As String


        msg = "Fabrikam Transcoder MP3 Addin" & vbLf
        msg = msg & "(C) 2007 by Jan Muster" & vbLf
        msg = msg & "All rights reserved" & vbLf


        MsgBox(msg, MsgBoxStyle.Information, "About")
    End Sub

    Public Function GetFormatLong() As String Implements Interfaces.IPlugin.GetFormatLong
        Return "MPEG-1 Audio Layer 3 (MP3)"
    End Function

    ''' <summary>
    ''' Preset mode takes priority. When MP3_Preset is True, the channel and bitrate settings are
    ''' ignored, and a preset value outside 0 to 3 leaves the string empty, so no options are
    ''' passed. Otherwise the channel mode and each enabled VBR, CBR or ABR block are appended in
    ''' that order. Every fragment is padded with spaces so that concatenated tokens never run
    ''' together.
    ''' </summary>
    Private Function CreateMP3Rule() As String
        Dim codeString As String
        Dim presetvalue As Long

        codeString = ""
        ' Zuerst checken ob Presets benutzt werden
        If My.Settings.MP3_Preset = True Then
            presetvalue = My.Settings.Mp3_PresetValue
            If presetvalue <= 3 And presetvalue >= 0 Then
                Select Case presetvalue
                    Case 0
                        codeString = " --preset medium "
                    Case 1
                        codeString = " --preset standard "
                    Case 2
                        codeString = " --preset extreme "
                    Case 3
                        codeString = " --preset insane "
                End Select
            End If
        Else
            ' Channelmode
            Select Case My.Settings.MP3_Channels
                Case ChannelTypes.Mono
                    codeString = codeString & " -m m "
                Case ChannelTypes.Stereo
                    codeString = codeString & " -m s "
                Case ChannelTypes.JointStereo
                    codeString = codeString & " -m j "
                Case ChannelTypes.ForcedStereo
                    codeString = codeString & " -m f "
            End Select

            ' jetzt noch VBR, CBR und ABR
            If My.Settings.MP3_VBR = True Then
                ' For example, quality 2 with bitrate 320 appends " -V 2  -B 320".
                codeString = codeString & " -V " & My.Settings.MP3_VBRQuality & "  -B " & My.Settings.MP3_VBRBitrate
            End If

            If My.Settings.MP3_CBR = True Then
                codeString = codeString & " -b " & My.Settings.MP3_CBRBitrate & " -q " & My.Settings.MP3_CBRQuality & " --cbr "
            End If

            ' The three rate flags are checked independently, so each one set to True adds its own
            ' options.
            If My.Settings.MP3_ABR = True Then
                codeString = codeString & " --abr " & My.Settings.MP3_ABRBitrate & " "
            End If
        End If
        Return codeString

    End Function
End Class
