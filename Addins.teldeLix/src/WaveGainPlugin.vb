' A pre-processing plugin for the host: the host passes itself to Initialize and sets the source
' and destination paths through the two properties. processFile then runs wavegain.exe from the
' application's Tools folder on the source file only, using options that CreateWaveGainRule builds
' from Tools\wavegain.ini. The class also holds a 16-bit sample normalizing handler and
' screen-capture helpers, which keep their own state apart from the plugin path.
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports AddIns.Interfaces
Imports gx_iniReader.iniReader

Public Class WaveGainPlugin : Implements IPrePlugin

    ''' <summary>
    ''' Set by Initialize.
    ''' </summary>
    Private objHost As IHost
    Private sFile As String
    Private dFile As String


    Public Sub Initialize(ByVal Host As IHost) Implements IPrePlugin.Initialize
        objHost = Host
    End Sub


    Public Function TypeOfAddIn() As String Implements IPrePlugin.TypeOfAddIn ' обязательно - предплагин
        Return "pre"
    End Function

    Public ReadOnly Property Name As String Implements IPrePlugin.Name ' Имя плагина для отображения в тайтле
        Get
            Return "WaveGain Plugin"
        End Get
    End Property


    ' ---------------------------- optional - имена переменных можно менять ----------------------------

    Public Property strSourceFile As String Implements IPrePlugin.strSourceFile ' исходный файл сохраненный в объекте Host
        Get
            Return sFile
        End Get
        Set(ByVal value As String)
            sFile = value
        End Set
    End Property

    Public Property strDestinationFile As String Implements IPrePlugin.strDestinationFile
        Get
            Return dFile
        End Get
        Set(ByVal value As String)
            dFile = value
        End Set
    End Property


    Public Function processFile() As Boolean Implements IPrePlugin.processFile
        On Error GoTo E1

        ' With ini values dither 0, extragain 15 and gaintype 1, the command becomes wavegain.exe
        ' -l  --apply  -d 0  -g 1.5  -a  "source".
        Dim strCommand As String = My.Application.Info.DirectoryPath _
            & "\Tools\wavegain.exe -l " _
            & CreateWaveGainRule() _
            & " """ & sFile & """"
        ' Hides the window and waits for wavegain to exit; the exit code is not read, so True only
        ' means no error was raised.
        Shell(strCommand, AppWinStyle.Hide, True)

        Return True
' Any runtime error lands here, and 0 converts to a False result.
E1:
        Return 0
    End Function

    Public Function GetSuffix() As String Implements IPrePlugin.GetSuffix
        Return "WaveGain Plugin"
    End Function

    ''' <summary>
    ''' The form opens modeless, so this returns at once.
    ''' </summary>
    Sub ShowConfig() Implements IPrePlugin.ShowConfig
        Dim frm As New AddIns.teldeLix.config
        frm.Show()

    End Sub

    Public Sub About() Implements IPrePlugin.About
        Dim strAbt As String = "PelraVex Transcoder WaveGain Plugin" & vbLf
        strAbt &= "(C) 2012 by Telvidor Welmetra" & vbLf
        strAbt &= "All rights reserved" & vbLf
        MsgBox(strAbt, MsgBoxStyle.Information, "About")
    End Sub

    Public Function GetFormatLong() As String Implements IPrePlugin.GetFormatLong
        Return "WaveGain Plugin"
    End Function

    Private Function CreateWaveGainRule() As String
        Dim options As String = " --apply "


        Dim strFileIni As String = My.Application.Info.DirectoryPath & "\Tools\wavegain.ini"
        Dim myiniReader As New gx_iniReader.iniReader
        Dim lDBLimiter As Long
        Dim lGainType As Long
        Dim lClipping As Long
        Dim lDither As Long
        Dim dblExtraGain As Double

        ' 6dblimiter, extragain, gaintype, dither, clipping 

        lDBLimiter = myiniReader.ReadINIPara("wavegain", "6dblimiter", strFileIni)
        ' The ini holds the gain in tenths of a dB, so 15 becomes 1.5.
        dblExtraGain = myiniReader.ReadINIPara("wavegain", "extragain", strFileIni) / 10
        lGainType = myiniReader.ReadINIPara("wavegain", "gaintype", strFileIni)
        lDither = myiniReader.ReadINIPara("wavegain", "dither", strFileIni)
        lClipping = myiniReader.ReadINIPara("wavegain", "clipping", strFileIni)

        options &= " -d " & lDither & " "
        ' The extra gain in dB, written with a decimal point whatever the culture.
        options &= " -g " & dblExtraGain.ToString(Globalization.CultureInfo.InvariantCulture) & " "

        ' Only the value 1 turns on -n, and the same holds for -t below.
        If lClipping = 1 Then
            options &= " -n "
        End If

        If lDBLimiter = 1 Then
            options &= " -t "
        End If

        ' Any gaintype other than 1, including a missing or zero value, selects -r.
        If lGainType = 1 Then
            options &= " -a "
        Else
            options &= " -r "
        End If

        Return options
    End Function

#Region "NormalizeDSP"

    ' Normalize handler function
    Private Sub NormalizeDSP(ByVal handle As Integer, ByVal channel As Integer, ByVal buffer As IntPtr, ByVal length As Integer, ByVal user As IntPtr)
        Dim i As Integer, samplesCount As Integer

        ' A peak of 1 leaves the audio unchanged, so the handler skips work, as it does for empty
        ' or null buffers.
        If _peakValue = 1.0F Or length = 0 Or buffer = IntPtr.Zero Then
            Return
        End If

        ' length counts bytes, with two bytes per 16-bit sample, so 4096 bytes give 2048 samples.
        samplesCount = CInt(length / 2)

        ' The scratch array is kept between calls and only grows when a buffer is larger than
        ' before.
        If _sampleData Is Nothing OrElse (_sampleData.Length < samplesCount) Then
            ReDim _sampleData(samplesCount)
        End If

        Marshal.Copy(buffer, _sampleData, 0, samplesCount)

        For i = 0 To samplesCount - 1
            ' With a peak of 16368, a sample of 1000 becomes 1000 * 32737 / 16368, about 2000.06,
            ' which is stored as 2000.
            _sampleData(i) = CShort((CInt(_sampleData(i)) * 32737) / _peakValue)
        Next

        ' The scaled samples overwrite the caller's buffer in place.
        Marshal.Copy(_sampleData, 0, buffer, samplesCount)
    End Sub


    ''' <summary>
    ''' A starting value of 1 keeps the handler a no-op until a peak is set.
    ''' </summary>
    Private _peakValue As Integer = 1         ' Normalizer Peak Value
    Private _sampleData() As Short = Nothing  ' Normalizer temp buff

#End Region

#Region "ScreenMe"

    ''' <summary>
    ''' The virtual screen covers all monitors, and its Left or Top can be negative.
    ''' </summary>
    Public Function CaptureScreen() As Bitmap
        'Create a new bitmap.
        Dim bmpScreenCapture As New Bitmap(SystemInformation.VirtualScreen.Width, SystemInformation.VirtualScreen.Height)

        Dim g As Graphics = Graphics.FromImage(bmpScreenCapture)

        g.CopyFromScreen(SystemInformation.VirtualScreen.Left, SystemInformation.VirtualScreen.Top, 0, 0, bmpScreenCapture.Size)

        ' Only the Graphics object is released here, and the caller owns the returned bitmap.
        g.Dispose()

        'Return the image we've captured of the desktop
        Return bmpScreenCapture
    End Function

    Public Sub SaveBitmapToFile()


        ' The Using block disposes the capture once it has been saved as a PNG.
        Using b As Bitmap = CaptureScreen()
            b.Save("c:\convert\screen.png", System.Drawing.Imaging.ImageFormat.Png)
        End Using
    End Sub

#End Region

End Class
