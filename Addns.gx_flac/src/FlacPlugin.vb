' Wraps a FLAC command-line encoder as a format plug-in for a host application. The host sets the
' source and destination paths through the two properties, then calls processFile. processFile
' builds the argument string from the user settings via CreateFlacRules, runs the encoder hidden
' and reports success from its exit code. ShowConfig opens the form that edits those settings, and
' CreateFlacRules reads them on every call, so changes apply to the next file.
Imports AddIns

Public Class FlacPlugin
    Implements AddIns.Interfaces.IPlugin

    Private objHost As AddIns.Interfaces.IHost
    ''' <summary>
    ''' Source path, set through strSourceFile before processFile, which puts it in quotes
    ''' unchanged.
    ''' </summary>
    Private sFile As String
    Private dFile As String
    Public Sub Initialize(host As Interfaces.IHost) Implements Interfaces.IPlugin.Initialize
        objHost = host
    End Sub

    Public Function TypeOfAddIn() As String Implements Interfaces.IPlugin.TypeOfAddIn
        Return "format"
    End Function

    Public ReadOnly Property Name() As String Implements Interfaces.IPlugin.Name
        Get
            Return "GermaniX Transcoder Flac AddIn"
        End Get
    End Property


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
        ' Switches off any active error handler, so an exception from Process.Start, such as a
        ' missing encoder executable, reaches the caller instead of giving False.
        On Error GoTo 0

        ' The encoder is looked up in an Encoder folder below the application's own directory, not
        ' on the search path.
        Dim AppPath As String = My.Application.Info.DirectoryPath
        ' Chr(34) quotes each path so names with spaces stay one argument. With only Verify set
        ' and level 5, CreateFlacRules gives " -V  -5 " and the line becomes " -s -f  -V  -5
        ' "src" -o "dst""; the repeated spaces are harmless.
        Dim Rules As String = " -s -f " & CreateFlacRules() & " " & Chr(34) & sFile & Chr(34) & " -o " & Chr(34) & dFile & Chr(34)

        ' Waiting for the encoder to exit means the destination file is complete when processFile
        ' returns; an exit code other than 0 gives False.
        Dim p As Process = Process.Start(New ProcessStartInfo(AppPath & "\Encoder\flac.exe", Rules) With {.WindowStyle = ProcessWindowStyle.Hidden})
        p.WaitForExit()

        Return p.ExitCode = 0
    End Function

    Public Function GetSuffix() As String Implements Interfaces.IPlugin.GetSuffix
        ' Returned without a leading dot.
        Return "flac"
    End Function

    Public Sub ShowConfig() Implements Interfaces.IPlugin.ShowConfig
        Dim frmconfig As New config
        ' Show is non-modal and returns at once.
        frmconfig.Show()
    End Sub


    Public Sub About() Implements Interfaces.IPlugin.About
        Dim info As String
        info = "GermaniX Transcoder Flac Addin" & Chr(10)
        info += "(C) 2007 by Jane Sample" & Chr(10)
        info += "All rights reserved" & Chr(10)


        MsgBox(info, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "About")
    End Sub

    ''' <summary>
    ''' Each enabled option is added with spaces on both sides, in a fixed order. The compression
    ''' level is always appended last, its setting value inserted as is after a dash.
    ''' </summary>
    Private Function CreateFlacRules() As String
        'Erzeugt eine String mit den entsprechenden Parametern zum Flac-Konsolenprogramm
        Dim Rules As String

        Rules = ""

        'Check For Verify
        If My.Settings.FLAC_Verify = True Then Rules = Rules & " -V "

        'Check For Adaptive
        If My.Settings.FLAC_Adaptive = True Then Rules = Rules & " -M "

        'Check For Exhaustive
        If My.Settings.FLAC_Exhaustive = True Then Rules = Rules & " -e "

        'Check For ReplayGain
        If My.Settings.FLAC_ReplayGain = True Then Rules = Rules & " --replay-gain "

        'Check For Non-Subset Files
        If My.Settings.FLAC_NonSubSetFiles = True Then Rules = Rules & " --lax "

        'Check For M-
        If My.Settings.FLAC_TryModSide = True Then Rules = Rules & " -m "

        'Compressionlevel 0 - 8
        Rules = Rules & " -" & My.Settings.FLACCompression & " "

        Return Rules
    End Function

    Public Function GetFormatLong() As String Implements Interfaces.IPlugin.GetFormatLong
        Return "Free Lossless Audio Codec (FLAC)"
    End Function

    ''' <summary>
    ''' Looks up a value by index m in a table of 19 entries; for m = 10 it returns 160. Any m
    ''' outside 1 to 19 matches no case, so the function returns the Long default 0.
    ''' </summary>
    Public Function GetBitrate(ByVal m As Integer) As Long
        Select Case m
            Case 1
                GetBitrate = 32
            Case 2
                GetBitrate = 40
            Case 3
                GetBitrate = 48
            Case 4
                GetBitrate = 56
            Case 5
                GetBitrate = 64
            Case 6
                GetBitrate = 80
            Case 7
                GetBitrate = 96
            Case 8
                GetBitrate = 112
            Case 9
                GetBitrate = 128
            Case 10
                GetBitrate = 160
            Case 11
                GetBitrate = 192
            Case 12
                GetBitrate = 224
            Case 13
                GetBitrate = 256
            Case 14
                GetBitrate = 320
            Case 15
                GetBitrate = 384
            Case 16
                GetBitrate = 448
            Case 17
                GetBitrate = 512
            Case 18
                GetBitrate = 576
            Case 19
                GetBitrate = 640
        End Select
    End Function

End Class
