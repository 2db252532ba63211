' Wraps the command-line WavPack encoder as a format add-in that a host loads through a shared
' plugin interface. The host sets the source and destination paths, then calls processFile. That
' method asks before replacing an existing destination, builds the switches from saved settings in
' CreateWVRules, and runs wavpack.exe from the Encoder folder beside the application in a hidden
' window. It reports success only when the encoder exits with code 0. GetSuffix and GetFormatLong
' describe the output, and ShowConfig opens the form that edits those settings.
Imports AddIns.Interfaces
Public Class WavPackPlugin
    Implements IPlugin

    Private objHost As AddIns.Interfaces.IHost
    ''' <summary>
    ''' Only processFile reads these paths, so both must be set before it is called.
    ''' </summary>
    Private sFile, dFile As String

    Sub Initialize(ByVal Host As AddIns.Interfaces.IHost) Implements AddIns.Interfaces.IPlugin.Initialize
        objHost = Host
    End Sub

    Function TypeOfAddIn() As String Implements AddIns.Interfaces.IPlugin.TypeOfAddIn
        Return "format"
    End Function

    ReadOnly Property Name() As String Implements AddIns.Interfaces.IPlugin.Name
        Get
            Return "PelraVex Transcoder WavPack AddIn"
        End Get
    End Property
    Property strSourceFile() As String Implements AddIns.Interfaces.IPlugin.strSourceFile
        Get
            Return sFile
        End Get
        Set(ByVal value As String)
            sFile = value
        End Set
    End Property

    Property strDestinationFile() As String Implements AddIns.Interfaces.IPlugin.strDestinationFile
        Get
            Return dFile
        End Get
        Set(ByVal value As String)
            dFile = value
        End Set
    End Property

    Function processFile() As Boolean Implements AddIns.Interfaces.IPlugin.processFile
        ' Any runtime error, such as a missing encoder executable, jumps to the label, and the
        ' function returns the default Boolean, False.
        On Error GoTo err_processfile
        Dim cmd1, appPath As String

        cmd1 = ""
        appPath = My.Application.Info.DirectoryPath

        If FileExists(dFile) Then
            Dim val As MsgBoxResult = MsgBox("Overwrite existing file?", vbYesNo, "Question")
            If val = MsgBoxResult.No Then
                ' Declining to overwrite returns False without running the encoder, so the caller
                ' cannot tell this apart from a failed encode.
                Exit Function
            Else
                Kill(dFile)
            End If
        End If

        ' The quotes keep paths with spaces as single arguments. For example, with only fast mode
        ' on, the rules are " -f ", giving -q -i  -f  "in.wav" "out.wv". The doubled spaces just
        ' separate arguments.
        cmd1 = "-q -i " & CreateWVRules() & " " & Chr(34) & sFile & Chr(34) & " " & Chr(34) & dFile & Chr(34)
        ' This waits for the encoder to exit; then only the process started here is killed, should
        ' it still run, so other conversions keep their encoders.
        Dim p As Process = Process.Start(New ProcessStartInfo(appPath & "\Encoder\wavpack.exe", cmd1) With {.WindowStyle = ProcessWindowStyle.Hidden})
        p.WaitForExit()
        If Not p.HasExited Then p.Kill()

        ' An exit code other than 0 means the encoder failed.
        Return p.ExitCode = 0

err_processfile:
        Exit Function
    End Function

    Private Function FileExists(ByVal fileName As String) As Boolean
        Dim mInfo As New System.IO.FileInfo(fileName)

        Return mInfo.Exists
    End Function


    Public Function GetSuffix() As String Implements AddIns.Interfaces.IPlugin.GetSuffix
        Return "wv"
    End Function

    Public Sub ShowConfig() Implements AddIns.Interfaces.IPlugin.ShowConfig
        Dim confi As New config
        confi.Show()
    End Sub

    Public Sub About() Implements AddIns.Interfaces.IPlugin.About
        Dim temp As String

        temp = "PelraVex Transcoder WavPack Addin" & vbLf
        temp += "(C) 2007,2012 by Jordan Miller" & vbLf
        temp += "All rights reserved" & vbLf

        MsgBox(temp, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "About")
    End Sub

    Public Function GetFormatLong() As String Implements AddIns.Interfaces.IPlugin.GetFormatLong
        Return ("WavPack Lossless Codec (WV)")
    End Function
    ''' <summary>
    ''' The hybrid switches -s1, -n, -c and -cc are added only when hybrid compression is on, while
    ''' -f and -l apply in every mode. For example, hybrid at 256 with a correction file gives "
    ''' -b256  -c ".
    ''' </summary>
    Private Function CreateWVRules() As String
        Dim output As String = ""

        If My.Settings.WVEnableHybridCompression = True Then
            ' The bitrate setting is appended exactly as stored, with no range check.
            output = " -b" & My.Settings.WVKbps & " "
            If My.Settings.WVNoiseShapingOverride = True Then
                output = output + "-s1 "
            End If
            If My.Settings.WVCalculatePeak = True Then
                output = output + "-n "
            End If
            If My.Settings.WVCreateCorrectionFile = True Then
                output = output + " -c "
            End If
            If My.Settings.WVMaximumHybridCompression = True Then
                output = output + " -cc "
            End If
        End If
        If My.Settings.WVFastMode = True Then
            output = output + " -f "
        End If
        If My.Settings.WVRunAtLowPriority = True Then
            output = output + " -l "
        End If

        Return output
    End Function
End Class
