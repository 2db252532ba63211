' Transcodes an audio file to WMA as a host add-in. The host sets the source and destination paths
' through the two properties and then calls processFile, which reads the backing fields.
' Initialize must run first, because processFile does nothing unless library registration
' succeeded. processFile decodes the source with BASS and feeds the samples to a WMA encoder built
' from the user settings. It then frees the stream and the library and closes the encoder.
Imports AddIns.Interfaces
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Wma

Public Class WmaTranscoderPlugin
    Implements IPlugin

    Dim objHost As IHost
    Dim sFile As String
    Dim dFile As String
    Public Sub Initialize(ByVal Host As AddIns.Interfaces.IHost) Implements AddIns.Interfaces.IPlugin.Initialize
        objHost = Host
        ' processFile checks this registration with isRegistered and returns False before opening
        ' any file if it did not take.
        BassNet.Registration("your-email@example.com", "YOUR-REGISTRATION-KEY")
    End Sub
    Public Function TypeOfAddIn() As String Implements AddIns.Interfaces.IPlugin.TypeOfAddIn
        Return "format"
    End Function
    Public ReadOnly Property Name() As String Implements AddIns.Interfaces.IPlugin.Name
        Get
            Return "PelraVex Transcoder WMA AddIn"
        End Get
    End Property
    Public Property strSourceFile() As String Implements AddIns.Interfaces.IPlugin.strSourceFile
        Get
            Return sFile
        End Get
        Set(ByVal Value As String)
            sFile = Value
        End Set
    End Property
    Public Property strDestinationFile() As String Implements AddIns.Interfaces.IPlugin.strDestinationFile
        Get
            Return dFile
        End Get
        Set(ByVal Value As String)
            dFile = Value
        End Set
    End Property
    Public Function processFile() As Boolean Implements AddIns.Interfaces.IPlugin.processFile
        On Error GoTo 0
        Dim data As Short()
        ' An upper bound of 32768 gives 32769 elements, so a full 32768-byte read always fits.
        ReDim data(32768)
        Dim handle_wma As Integer

        If (Not BassNet.isRegistered) Then
            Return (False)
        End If

        ' Every failure return after this point calls BASS_Free, so the next processFile call
        ' starts from an uninitialised library.
        If (Not Bass.BASS_Init(0, 44100, BASSInit.BASS_DEVICE_DEFAULT, IntPtr.Zero, Nothing)) Then
            Return (False)
        End If

        Dim handle As Integer = Bass.BASS_StreamCreateFile(sFile, 0, 0, BASSFlag.BASS_STREAM_DECODE)
        ' A source that cannot be opened returns before the encoder writes a file.
        If handle = 0 Then
            Bass.BASS_Free()
            Return (False)
        End If

        Dim vbrBitrate As Integer
        ' Maps the displayed setting text to a quality percentage; for example "50% - ~ 110 kbps"
        ' gives 50. Text matching no case leaves vbrBitrate at 0.
        Select Case My.Settings.WMA_VBRBitrates
            Case "10% - ~ 70 kbps"
                vbrBitrate = 10
            Case "25% - ~ 95 kbps"
                vbrBitrate = 25
            Case "50% - ~ 110 kbps"
                vbrBitrate = 50
            Case "75% - ~ 160 kbps"
                vbrBitrate = 75
            Case "90% - ~ 295 kbps"
                vbrBitrate = 90
            Case "100% - ~ 1060 kbps (Loessless)"
                vbrBitrate = 100
        End Select

        ' Mono uses 1 channel and anything else uses 2. The VBR branch passes the quality
        ' percentage where the CBR branch passes a bitrate.
        If My.Settings.WMA_VBR = True Then
            If My.Settings.WMA_Mono = True Then
                handle_wma = BassWma.BASS_WMA_EncodeOpenFile(My.Settings.WMA_Frequency, 1, 131072, vbrBitrate, dFile)
            Else
                handle_wma = BassWma.BASS_WMA_EncodeOpenFile(My.Settings.WMA_Frequency, 2, 131072, vbrBitrate, dFile)
            End If
        End If

        ' CBR is tested after VBR, so when both flags are set the CBR handle is kept. When neither
        ' is set, handle_wma stays 0 and the function returns False below.
        If My.Settings.WMA_CBR = True Then
            If My.Settings.WMA_Mono = True Then
                handle_wma = BassWma.BASS_WMA_EncodeOpenFile(My.Settings.WMA_Frequency, 1, 131072, My.Settings.WMA_CBRBitrates, dFile)
            Else
                handle_wma = BassWma.BASS_WMA_EncodeOpenFile(My.Settings.WMA_Frequency, 2, 131072, My.Settings.WMA_CBRBitrates, dFile)
            End If
        End If

        If handle_wma = 0 Then
            Bass.BASS_StreamFree(handle)
            Bass.BASS_Free()
            Return (False)
        End If

        Bass.BASS_ChannelPlay(handle, False)

        ' The loop runs until the decode stream reaches its end or a write fails. Only the bytes
        ' read are encoded.
        Dim r As Integer
        Dim written As Boolean = True
        While Bass.BASS_ChannelIsActive(handle) <> 0 And written
            ' r counts the bytes actually read, and that same count goes to the encoder, so a
            ' short final read of 1200 bytes writes 1200 bytes.
            r = Bass.BASS_ChannelGetData(handle, data, 32768)
            If r > 0 Then written = BassWma.BASS_WMA_EncodeWrite(handle_wma, data, r)
        End While

        Bass.BASS_StreamFree(handle)

        Bass.BASS_Free()
        BassWma.BASS_WMA_EncodeClose(handle_wma)

        ' True unless an encoder write failed, including when the stream ends before any data is
        ' read.
        Return (written)

    End Function
    Public Function GetSuffix() As String Implements AddIns.Interfaces.IPlugin.GetSuffix
        Return "wma"
    End Function
    Public Sub ShowConfig() Implements AddIns.Interfaces.IPlugin.ShowConfig
        Dim home As New config
        home.Show()
    End Sub
    Public Sub About() Implements addins.interfaces.iplugin.about
        Dim strTmp As String
        strTmp = "PelraVex Transcoder WMA Addin" & Microsoft.VisualBasic.vbLf
        strTmp &= "(C) 2007 by Max Mustermann" & Microsoft.VisualBasic.vbLf
        strTmp &= "All rights reserved" & Microsoft.VisualBasic.vbLf

        MsgBox(strTmp, MsgBoxStyle.Information, "About")
    End Sub
    Public Function GetFormatLong() As String Implements addins.interfaces.iplugin.GetFormatLong
        Return "Windows Media Audio (WMA)"
    End Function
End Class
