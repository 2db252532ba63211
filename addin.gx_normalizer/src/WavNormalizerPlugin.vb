' Wraps an external normalize tool as a host add-in through the IPrePlugin contract. The host sets
' strSourceFile and then calls processFile, which starts Tools\normalize.exe under the application
' folder with a -m option built from the percent value in Tools\normalize.ini, and waits for it to
' exit. ShowConfig opens the form that edits that same ini value, so a saved change applies on the
' next processFile call. The other members return fixed strings or capture the screen to a bitmap.
Imports AddIns.Interfaces
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System
Imports System.Math
Imports Microsoft.VisualBasic.Interaction

Public Class WavNormalizerPlugin
Implements IPrePlugin
    Private objHost As IHost

    ''' <summary>
    ''' Backing fields for strSourceFile and strDestinationFile; only sFile goes on the normalize
    ''' command line.
    ''' </summary>
    Private sFile, dFile As String
    Private _peakValue As Integer = 1
    Private _sampleData() As Short = Nothing

    Private Sub NormalizeDSP(ByVal handle As Integer, ByVal channel As Integer, ByVal buffer As System.IntPtr, ByVal length As Integer, ByVal user As System.IntPtr)
        Dim nSample As Integer, l As Integer

        If _peakValue = 1.0F Or length = 0 Or buffer = IntPtr.Zero Then
            Return
        End If

        ' calculate samples
        l = CInt(length / 2)

        If _sampleData Is Nothing OrElse _sampleData.Length < l Then
            _sampleData = New Short((l + 1) - 1) {}
        End If

        ' get data from c++/c to vb
        System.Runtime.InteropServices.Marshal.Copy(buffer, _sampleData, 0, l)

        nSample = 0
        Do While nSample < l
            _sampleData(nSample) = CShort((_sampleData(nSample) * 32737) / CDbl(_peakValue))
            nSample += 1
        Loop

        ' put data back to c++
        System.Runtime.InteropServices.Marshal.Copy(_sampleData, 0, buffer, l)
    End Sub

    Public Sub Initialize(ByVal Host As AddIns.Interfaces.IHost) Implements AddIns.Interfaces.IPrePlugin.Initialize
        objHost = Host
    End Sub

    Public Function TypeOfAddIn() As String Implements AddIns.Interfaces.IPrePlugin.TypeOfAddIn
        Return "pre"
    End Function

    Public ReadOnly Property Name() As String Implements AddIns.Interfaces.IPrePlugin.Name
        Get
            Return "WAV Normalizer Plugin"
        End Get
    End Property

    Public Property strSourceFile() As String Implements AddIns.Interfaces.IPrePlugin.strSourceFile
        Get
            Return sFile
        End Get
        Set(ByVal Value As String)
            sFile = Value
        End Set
    End Property

    Public Property strDestinationFile() As String Implements AddIns.Interfaces.IPrePlugin.strDestinationFile
        Get
            Return dFile
        End Get
        Set(ByVal Value As String)
            dFile = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns True once the tool has been started and has exited. It returns False only if an
    ''' exception is raised while reading the settings, building the command or launching the
    ''' process, because the tool's own exit code is never checked.
    ''' </summary>
    Public Function processFile() As Boolean Implements AddIns.Interfaces.IPrePlugin.processFile
        On Error GoTo err
        ' For a percent of 80 the command reads <app folder>\Tools\normalize.exe  -m 80
        ' "<source>". The quotes keep a source path with spaces as one argument, and at 100 only
        ' the quoted path follows the executable.
        Dim strCommand As String = My.Application.Info.DirectoryPath & "\" & "Tools" & "\normalize.exe " & CreateNormalizeRule() & " " & Chr(34) & sFile & Chr(34)
        ' Wait is True with no timeout, so this call blocks the calling thread until normalize.exe
        ' exits.
        Call Shell(strCommand, AppWinStyle.Hide, True)
        'Return a good return code to the caller
        Return True

    err:
        'Return a bad return code to the caller
        Return False
    End Function

    Public Function GetSuffix() As String Implements AddIns.Interfaces.IPrePlugin.GetSuffix
        Return "WAV Normalizer AddIn"
    End Function

    ''' <summary>
    ''' The form is shown modelessly, so this returns at once; the setting reaches processFile only
    ''' through the ini file.
    ''' </summary>
    Public Sub ShowConfig() Implements AddIns.Interfaces.IPrePlugin.ShowConfig
        Dim dlgConfig As New config
        dlgConfig.Show()
    End Sub

    Public Sub About() Implements AddIns.Interfaces.IPrePlugin.About
        Dim strAbout As String = "PelraVex Transcoder Wav Normalizer Plugin" + vbLf
        strAbout = strAbout & "(C) 2012 by Jane Example" & vbLf
        strAbout = strAbout & "All rights reserved" & vbLf
        MsgBox(strAbout, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "About")
    End Sub


    Public Function GetFormatLong() As String Implements AddIns.Interfaces.IPrePlugin.GetFormatLong
        Return "WAV Normalizer Plugin"
    End Function

    ''' <summary>
    ''' Creates the options for normalize.exe
    ''' </summary>
    ''' <returns>normalize options</returns>
    Private Function CreateNormalizeRule() As String
        Dim strRule As String = ""
        Dim iniReader As New gx_iniReader.iniReader
        ' This ini path, section and key match the ones the config form reads and writes, so both
        ' must change together.
        Dim nNormalizePercent As Long = iniReader.ReadINIPara("normalize", "percent", My.Application.Info.DirectoryPath & "\" & "Tools" & "\normalize.ini")

        ' A percent of 100 gives an empty rule, so the tool runs with its defaults. Any other
        ' value, for example 90, gives " -m 90 ".
        If nNormalizePercent = 100 Then
            strRule = ""
        Else
            strRule = " -m " & nNormalizePercent & " "
        End If

        Return strRule
    End Function

    ''' <summary>
    ''' Sizes the bitmap to the virtual screen, which spans all monitors, and copies from its Left
    ''' and Top into the bitmap's origin. Left and Top can be negative when a monitor sits left of
    ''' or above the primary one.
    ''' </summary>
    Public Function CaptureScreen() As Bitmap
        ' Create a new bitmap.
        Dim bmpScreenshot As New Bitmap(SystemInformation.VirtualScreen.Width, _
                                       SystemInformation.VirtualScreen.Height)

        ' Create a graphics object from the bitmap.
        Dim gfxScreenshot As Graphics = Graphics.FromImage(bmpScreenshot)

        ' Take the screenshot from the upper left corner to the right bottom corner.
        gfxScreenshot.CopyFromScreen(SystemInformation.VirtualScreen.Left, _
                                    SystemInformation.VirtualScreen.Top, _
                                    0, _
                                    0, _
                                    bmpScreenshot.Size)

        ' Free resources.
        gfxScreenshot.Dispose()

        ' The caller owns the returned bitmap and must dispose it, as SaveBitmapToFile does with
        ' its Using block.
        Return bmpScreenshot
    End Function

    ''' <summary>
    ''' Capture the Screen and write the image as screen.png to c:\convert
    ''' </summary>
    Public Sub SaveBitmapToFile()
        ' Take a screenshot.
        Using bmpScreenshot As Bitmap = CaptureScreen()

            ' Save the screenshot to c:\convert.
            bmpScreenshot.Save("c:\convert\screen.png", System.Drawing.Imaging.ImageFormat.Png)
        End Using
    End Sub
End Class
