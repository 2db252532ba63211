' Converts a source audio file to AC3 by running a bundled command-line encoder, as a host-loaded
' plugin that reports itself as a "format" add-in with suffix ac3. The host sets the source and
' destination paths through the two properties and then calls processFile. processFile builds
' encoder options from My.Settings through CreateAftenArguments and GetBitrate, then waits for the
' encoder process to exit.
Imports AddIns.Interfaces

Public Class Ac3Transcoder
    Implements IPlugin
    Private objHost As IHost
    ''' <summary>
    ''' sFile and dFile go into the encoder command line unchanged, so both must be set before
    ''' processFile is called.
    ''' </summary>
    Dim sFile As String
    Dim dFile As String

    Public Sub Initialize(ByVal Host As AddIns.Interfaces.IHost) Implements AddIns.Interfaces.IPlugin.Initialize
        objHost = Host
    End Sub

    Public Function TypeOfAddIn() As String Implements AddIns.Interfaces.IPlugin.TypeOfAddIn
        Return "format"
    End Function

    Public ReadOnly Property Name() As String Implements AddIns.Interfaces.IPlugin.Name
        Get
            Name = "PelraVex Transcoder AC3 AddIn"
        End Get
    End Property

    Public Property strSourceFile() As String Implements AddIns.Interfaces.IPlugin.strSourceFile
        Get
            strSourceFile = sFile
        End Get
        Set(ByVal value As String)
            sFile = value
        End Set
    End Property

    Public Property strDestinationFile() As String Implements AddIns.Interfaces.IPlugin.strDestinationFile
        Get
            strDestinationFile = dFile
        End Get
        Set(ByVal value As String)
            dFile = value
        End Set
    End Property

    Public Function processFile() As Boolean Implements AddIns.Interfaces.IPlugin.processFile
        ' With no active error handler, a failure to start the encoder raises an exception to the
        ' caller instead of producing a False result.
        On Error GoTo 0
        processFile = True
        ' The encoder is found under Encoder\aften in the application's own folder, not the
        ' plugin's or the working directory.
        Dim AppPath As String = My.Application.Info.DirectoryPath
        ' The paths are wrapped in double quotes so that spaces survive. With Mode 1 and CBR index
        ' 9, this gives ' -b 128  "in.wav" "out.ac3"'.
        Dim Arguments As String = CreateAftenArguments() & " """ & sFile & """ """ & dFile & """"
        ' This call blocks until the hidden encoder exits; dFile is complete only after it
        ' returns, and an exit code other than 0 gives False.
        Dim p As Process = Process.Start(New ProcessStartInfo(AppPath & "\Encoder\aften\aften.exe", Arguments) With {.WindowStyle = ProcessWindowStyle.Hidden})
        p.WaitForExit()
        processFile = (p.ExitCode = 0)
    End Function

    Public Function GetSuffix() As String Implements AddIns.Interfaces.IPlugin.GetSuffix
        GetSuffix = "ac3"
    End Function

    Public Sub ShowConfig() Implements AddIns.Interfaces.IPlugin.ShowConfig
        ' Each call creates a new form instance and shows it modelessly, so it does not wait for
        ' the form to close.
        Dim objfrmConfig As New config
        objfrmConfig.Show()
    End Sub

    Public Sub About() Implements AddIns.Interfaces.IPlugin.About
        Dim msg As String = "PelraVex Transcoder AC3 Addin" & vbLf
        msg = msg & "(C) 2012 by Jan Sample" & vbLf
        msg = msg & "All rights reserved" & vbLf

        MsgBox(msg, MsgBoxStyle.Information, "About")
    End Sub

    Public Function GetFormatLong() As String Implements AddIns.Interfaces.IPlugin.GetFormatLong
        Return "AC3 Audio Codec (AC3)"
    End Function

    ''' <summary>
    ''' Mode 1 selects a constant bitrate through -b. Any other mode value falls to -q with the
    ''' stored Quality setting.
    ''' </summary>
    Private Function CreateAftenArguments() As String
        CreateAftenArguments = ""
        Dim Bitrate As String = GetBitrate(My.Settings.CBR)

        Select Case My.Settings.Mode
            Case 1
                CreateAftenArguments += " -b " & Bitrate & " "
            Case Else
                CreateAftenArguments += " -q " & My.Settings.Quality & " "
        End Select
    End Function

    ''' <summary>
    ''' Maps the indexes 1 to 19 onto bitrates in kbps, for example 5 gives 64 and 19 gives 640. Any
    ''' other index leaves b at its default, so it returns 0.
    ''' </summary>
    Function GetBitrate(ByVal m As Integer) As Long
        Dim b As Long
        Select Case m
            Case 1
                b = 32
            Case 2
                b = 40
            Case 3
                b = 48
            Case 4
                b = 56
            Case 5
                b = 64
            Case 6
                b = 80
            Case 7
                b = 96
            Case 8
                b = 112
            Case 9
                b = 128
            Case 10
                b = 160
            Case 11
                b = 192
            Case 12
                b = 224
            Case 13
                b = 256
            Case 14
                b = 320
            Case 15
                b = 384
            Case 16
                b = 448
            Case 17
                b = 512
            Case 18
                b = 576
            Case 19
                b = 640
        End Select

        GetBitrate = b
    End Function
End Class
