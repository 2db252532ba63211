' Converts one audio file into a WAV file at OutputFileName: initDecoder stores the two paths and
' calls Decode, which picks a route by the lowercased input extension. Most formats open as BASS
' decode-only streams, which Decode pulls through a WaveWriter in chunks while raising Progress
' with a percentage. AAC-family and several other formats instead run a command-line tool from the
' Encoder folder that writes the output file itself. The .br3, .br4 and .br5 files are first
' byte-inverted into a temp file by clsBR5. Decode calls BASS_Init first and BASS_Free on each
' Return after a successful init, so the library can be initialised again on the next call.
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn
Imports Un4seen.Bass.AddOn.Winamp
Imports Un4seen.Bass.AddOn.WaDsp
Imports Un4seen.Bass.AddOn.Vst
Imports Un4seen.Bass.Misc
Imports Un4seen.Bass.AddOn.EaxParam
Imports Un4seen.Bass.AddOn.Aac
Imports Un4seen.Bass.AddOn.Wma
Imports Un4seen.Bass.AddOn.Flac
Imports Un4seen.Bass.AddOn.Ac3
Imports Un4seen.Bass.AddOn.Mpc
Imports Un4seen.Bass.AddOn.Ofr
Imports Un4seen.Bass.AddOn.Tta
Imports Un4seen.Bass.AddOn.Wv
Imports Un4seen.Bass.AddOn.Ape
Imports Un4seen.Bass.AddOn.Spx
Imports Un4seen.Bass.AddOn.Opus
Imports Un4seen.Bass.AddOn.Cd
Imports gx_decoder.clsBR5


Public Class clsDecoder

    ''' <summary>
    ''' Read by Decode and by every external-tool method; the .br4 route overwrites it with a temp
    ''' path.
    ''' </summary>
    Public InputFileName As String
    Public OutputFileName As String
    ''' <summary>
    ''' Raised from the decode loop with a value from 0 to 100 derived from stream position over
    ''' length.
    ''' </summary>
    Public Event Progress(ByVal intProgress As Integer)

    ''' <summary>
    ''' The result is exactly the Boolean that Decode returns, once both paths are stored in the
    ''' fields.
    ''' </summary>
    Public Function initDecoder(ByVal strsFile As String, ByVal strdFile As String) As Boolean
        ' add your registration information - otherwise the how will be made
        BassNet.Registration("registered.user@mail.example", "YOUR-REGISTRATION-KEY")
        Dim filInput As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(strsFile)

        Me.InputFileName = strsFile
        Me.OutputFileName = strdFile

        Return Decode()
    End Function

    ''' <summary>
    ''' The parameter is overwritten with OutputFileName, so callers' values have no effect;
    ''' faad.exe reads InputFileName and writes with -o, for example "in.m4a" -o "out.wav".
    ''' </summary>
    Public Function DecoderAAC(ByVal strTempFile As String) As Boolean
        ' Turns off any active error handler, so an exception from Process.Start, such as a
        ' missing executable, propagates to the caller.
        On Error GoTo 0

        Dim strCMD As String = My.Application.Info.DirectoryPath & "\Encoder\faad.exe"

        strTempFile = OutputFileName
        Dim strShell As String = Chr(34) & InputFileName & Chr(34) & " -o " & Chr(34) & strTempFile & Chr(34)
        Dim p As Process = Process.Start(New ProcessStartInfo(strCMD, strShell) With {.WindowStyle = ProcessWindowStyle.Hidden})
        p.WaitForExit()

        ' True when the external tool exits with 0.
        Return p.ExitCode = 0

    End Function
    Public Function DecoderLPAC(ByVal strTempFile As String) As Boolean
        On Error GoTo 0

        Dim strCMD As String = My.Application.Info.DirectoryPath & "\Encoder\lpac.exe"

        strTempFile = OutputFileName
        ' Arguments are -x, then the quoted input and the quoted output path.
        Dim strShell As String = "-x " & Chr(34) & InputFileName & Chr(34) & " " & Chr(34) & strTempFile & Chr(34)
        Dim p As Process = Process.Start(New ProcessStartInfo(strCMD, strShell) With {.WindowStyle = ProcessWindowStyle.Hidden})
        p.WaitForExit()

        Return p.ExitCode = 0

    End Function


    Public Function DecoderSHN(ByVal strTempFile As String) As Boolean
        On Error GoTo 0

        ' Same argument layout as DecoderLPAC but run through Shortn32.exe, waiting hidden for it
        ' to exit.
        Dim strCMD As String = My.Application.Info.DirectoryPath & "\Encoder\Shortn32.exe"

        strTempFile = OutputFileName
        Dim strShell As String = "-x " & Chr(34) & InputFileName & Chr(34) & " " & Chr(34) & strTempFile & Chr(34)
        Dim p As Process = Process.Start(New ProcessStartInfo(strCMD, strShell) With {.WindowStyle = ProcessWindowStyle.Hidden})
        p.WaitForExit()

        Return p.ExitCode = 0

    End Function

    Public Function DecoderOpus(ByVal strTempFile As String) As Boolean

        Dim strCMD As String = My.Application.Info.DirectoryPath & "\Encoder\opusdec.exe"

        strTempFile = OutputFileName
        ' opusdec.exe gets only the quoted input and output paths, with no options.
        Dim strShell As String = Chr(34) & InputFileName & Chr(34) & " " & Chr(34) & strTempFile & Chr(34)
        Dim p As Process = Process.Start(New ProcessStartInfo(strCMD, strShell) With {.WindowStyle = ProcessWindowStyle.Hidden})
        p.WaitForExit()

        Return p.ExitCode = 0

    End Function


    Public Function DecoderTAK(ByVal strTempFile As String) As Boolean

        Dim strCMD As String = My.Application.Info.DirectoryPath & "\Encoder\takc.exe"

        strTempFile = OutputFileName
        ' takc.exe is passed -d -wm0 ahead of the two quoted paths.
        Dim strShell As String = "-d -wm0 " & Chr(34) & InputFileName & Chr(34) & " " & Chr(34) & strTempFile & Chr(34)
        Dim p As Process = Process.Start(New ProcessStartInfo(strCMD, strShell) With {.WindowStyle = ProcessWindowStyle.Hidden})
        p.WaitForExit()

        Return p.ExitCode = 0

    End Function
    Public Function DecoderALS(ByVal strTempFile As String) As Boolean

        Dim strCMD As String = My.Application.Info.DirectoryPath & "\Encoder\mp4als.exe"

        strTempFile = OutputFileName
        ' mp4als.exe uses the -x form with input then output.
        Dim strShell As String = "-x " & Chr(34) & InputFileName & Chr(34) & " " & Chr(34) & strTempFile & Chr(34)
        Dim p As Process = Process.Start(New ProcessStartInfo(strCMD, strShell) With {.WindowStyle = ProcessWindowStyle.Hidden})
        p.WaitForExit()

        Return p.ExitCode = 0

    End Function

    Public Function DecoderRKA(ByVal strTempFile As String) As Boolean

        Dim strCMD As String = My.Application.Info.DirectoryPath & "\Encoder\rkau.exe"

        strTempFile = OutputFileName
        ' rkau.exe receives just the two quoted paths, like opusdec.exe.
        Dim strShell As String = Chr(34) & InputFileName & Chr(34) & " " & Chr(34) & strTempFile & Chr(34)
        Dim p As Process = Process.Start(New ProcessStartInfo(strCMD, strShell) With {.WindowStyle = ProcessWindowStyle.Hidden})
        p.WaitForExit()

        Return p.ExitCode = 0

    End Function
    Public Function Decode() As Boolean

        ' decoder stays 0 until a stream is created, and the later checks treat 0 as "no stream";
        ' handle stays 0 unless a Winamp plugin was loaded.
        Dim buffer() As Short, r As Integer, handle As Integer, decoder As Integer
        Dim samplerate As Integer
        Dim strExt As String = ""
        Dim filInput As IO.FileInfo
        Dim intLength As Long
        Dim intProgress As Integer
        Dim strOutFile As String = ""
        Dim decoded As Boolean = True

        filInput = My.Computer.FileSystem.GetFileInfo(Me.InputFileName)
        strExt = LCase(filInput.Extension)
        intLength = filInput.Length


        samplerate = 44100
        ' Device -1 selects the default output device; if this fails, nothing has been created
        ' yet, so the method returns without freeing.
        If Not Bass.BASS_Init(-1, samplerate, BASSInit.BASS_DEVICE_DEFAULT, IntPtr.Zero, Nothing) Then
            Return False
        End If

        strOutFile = Me.OutputFileName
        Select Case strExt
            ' The inverted bytes are opened as WMA from a fixed temp name, so two conversions
            ' running at once would share that file.
            Case ".br5"
                Dim br5 As New clsBR5
                br5.strSourceFile = Me.InputFileName

                Dim strTmpFile As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\tmpwma.wma"
                br5.strDestFile = strTmpFile
                br5.InvertByteByByte()

                decoder = BassWma.BASS_WMA_StreamCreateFile(strTmpFile, 0, 0, BASSFlag.BASS_STREAM_DECODE)
            ' The inverted file becomes InputFileName so DecoderAAC reads it; the field keeps that
            ' temp path after Decode returns.
            Case ".br4"
                Dim br5 As New clsBR5
                br5.strSourceFile = Me.InputFileName

                Dim strTmpFile As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\tmpmp4.mp4"
                br5.strDestFile = strTmpFile
                br5.InvertByteByByte()
                Me.InputFileName = strTmpFile
                decoded = DecoderAAC(strOutFile)
                ' Skips the plugin fallback and the WAV writer, because the external tool has
                ' already written the output.
                GoTo ExitLoop
            Case ".br3"
                Dim br5 As New clsBR5
                br5.strSourceFile = Me.InputFileName

                Dim strTmpFile As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\tmpmp3.mp3"
                br5.strDestFile = strTmpFile
                br5.InvertByteByByte()
                decoder = Bass.BASS_StreamCreateFile(strTmpFile, 0, 0, BASSFlag.BASS_STREAM_DECODE)
            Case ".mp3", ".mp2", ".mp1", ".wav", ".aiff", ".ogg"
                ' BASS_STREAM_DECODE creates a channel that is only read with ChannelGetData and
                ' never played, which is what the loop below relies on.
                decoder = Bass.BASS_StreamCreateFile(Me.InputFileName, 0, 0, BASSFlag.BASS_STREAM_DECODE)
            Case ".flac"
                decoder = BassFlac.BASS_FLAC_StreamCreateFile(Me.InputFileName, 0, 0, BASSFlag.BASS_STREAM_DECODE)
            Case ".ac3"
                decoder = BassAc3.BASS_AC3_StreamCreateFile(Me.InputFileName, 0, 0, BASSFlag.BASS_STREAM_DECODE)
            Case ".mpc", ".mpp", ".mp+"
                decoder = BassMpc.BASS_MPC_StreamCreateFile(Me.InputFileName, 0, 0, BASSFlag.BASS_STREAM_DECODE)
            Case ".ofr", ".ofs"
                decoder = BassOfr.BASS_OFR_StreamCreateFile(Me.InputFileName, 0, 0, BASSFlag.BASS_STREAM_DECODE)
            Case ".tta"
                decoder = BassTta.BASS_TTA_StreamCreateFile(Me.InputFileName, 0, 0, BASSFlag.BASS_STREAM_DECODE)
            Case ".wv"
                decoder = BassWv.BASS_WV_StreamCreateFile(Me.InputFileName, 0, 0, BASSFlag.BASS_STREAM_DECODE)
            Case ".ape", ".apl"
                decoder = BassApe.BASS_APE_StreamCreateFile(Me.InputFileName, 0, 0, BASSFlag.BASS_STREAM_DECODE)
            Case ".wma", ".wmv"
                decoder = BassWma.BASS_WMA_StreamCreateFile(Me.InputFileName, 0, 0, BASSFlag.BASS_STREAM_DECODE)
            Case ".spx"
                decoder = BassSpx.BASS_SPX_StreamCreateFile(Me.InputFileName, 0, 0, BASSFlag.BASS_STREAM_DECODE)
            Case ".la"
                decoder = BassWinamp.BASS_WINAMP_StreamCreate(Me.InputFileName, BASSFlag.BASS_STREAM_DECODE)
            Case ".opus"
                decoder = BassOpus.BASS_OPUS_StreamCreateFile(Me.InputFileName, 0, 0, BASSFlag.BASS_STREAM_DECODE)
            Case ".cda"
                decoder = BassCd.BASS_CD_StreamCreateFile(Me.InputFileName, BASSFlag.BASS_STREAM_DECODE)
            Case ".mp4", ".aac", ".m4a", ".mov"
                ' For external-tool formats, decoded carries the tool's exit result to the final
                ' Return.
                decoded = DecoderAAC(strOutFile)
                GoTo ExitLoop
            Case ".pac"
                decoded = DecoderLPAC(strOutFile)
                GoTo ExitLoop
            Case ".shn"
                decoded = DecoderSHN(strOutFile)
                GoTo ExitLoop
            Case ".als"
                decoded = DecoderALS(strOutFile)
                GoTo ExitLoop
            Case ".rka"
                decoded = DecoderRKA(strOutFile)
                GoTo ExitLoop
            Case ".tak"
                decoded = DecoderTAK(strOutFile)
                GoTo ExitLoop


        End Select

        Try
            ' An extension that no Case handles leaves decoder at 0 and arrives here; .cda is kept
            ' out of the plugin search even when its stream failed.
            If decoder = 0 And strExt <> ".cda" Then
                'or try other formats via winamp input plugins
                Dim plugs As String() = BassWinamp.BASS_WINAMP_FindPlugins(My.Application.Info.DirectoryPath & "\waPlugs", BASSWINAMPFindPlugin.BASS_WINAMP_FIND_INPUT)
                ' Each plugin is loaded and its extension filter is searched for strExt as a
                ' substring, so ".mp" would match a filter listing ".mp3".
                For Each p As String In plugs
                    handle = BassWinamp.BASS_WINAMP_LoadPlugin(p)
                    filInput = My.Computer.FileSystem.GetFileInfo(p)
                    Dim strExtList As String = LCase(BassWinamp.BASS_WINAMP_GetExtentionsFilter(handle))
                    If InStr(strExtList, strExt, vbTextCompare) Then
                        decoder = BassWinamp.BASS_WINAMP_StreamCreate(Me.InputFileName, BASSFlag.BASS_STREAM_DECODE)
                    End If
                    ' The first plugin that opens the file is kept; the others are unloaded again.
                    If decoder <> 0 Then Exit For
                    ' Reached only when this plugin did not open the file, so a kept plugin's
                    ' handle survives for unloading after decoding.
                    BassWinamp.BASS_WINAMP_UnloadPlugin(handle)
                Next
            End If
        Catch ex As Exception
        End Try
        ' Covers both a failed stream creation and exceptions swallowed by the empty Catch above.
        If decoder = 0 Then
            Bass.BASS_Free()
            Return False
        End If


        Dim wrWav As WaveWriter = Nothing
        Try
            ' The WaveWriter takes channels and rate from the decoder channel and writes 16 bits
            ' per sample to strOutFile.
            wrWav = New WaveWriter(strOutFile, decoder, 16, True)

            ' VB array bounds are inclusive, so this buffer holds 32769 elements, more than the
            ' 32768 requested per call.
            buffer = New Short(32768) {}

            ' decode the stream until the end ...
            While Bass.BASS_ChannelIsActive(decoder) <> BASSActive.BASS_ACTIVE_STOPPED

                ' decode some samples ...
                r = Bass.BASS_ChannelGetData(decoder, buffer, 32768)

                ' ... and write it to the wave writer
                wrWav.Write(buffer, r)
                ' Position and length come from the same channel, so 1,000,000 of 4,000,000 gives
                ' 0.25 times 100, which is 25; the Double is rounded when stored in the Integer.
                intProgress = (Bass.BASS_ChannelGetPosition(decoder) / Bass.BASS_ChannelGetLength(decoder)) * 100
                RaiseEvent Progress(intProgress)
            End While
        Catch ex As Exception
            ' A WAV that cannot be written frees the library, so a later call can initialise it again.
            Bass.BASS_Free()
            If wrWav IsNot Nothing Then wrWav.Close()
            Return False
        End Try


        ' free the input after the output ...
        wrWav.Close()
        ' The writer is closed before the channel stops, so the WAV is finished while its source
        ' still exists.
        Bass.BASS_ChannelStop(decoder)


        ' Only a plugin kept by the fallback loop leaves handle above zero here.
        If (handle > 0) Then
            BassWinamp.BASS_WINAMP_UnloadPlugin(handle)
        End If
' Reached by both the stream route and every external-tool route, so BASS_Free below runs exactly
' once for each of them.
ExitLoop:

        ' free all other resources
        Bass.BASS_Free()
        ' strOutFile was set from OutputFileName, so the value is unchanged.
        OutputFileName = strOutFile
        ' False when an external tool failed.
        Return decoded

    End Function


    ''' <summary>
    ''' Runs gxSpeechEnc.exe hidden with OutputFileName in place of the parameter, and returns True
    ''' only on exit code 0.
    ''' </summary>
    Public Function DecodeCLI(ByVal strTempFile As String) As Boolean
        Dim strCMD As String = My.Application.Info.DirectoryPath + "\Encoder\gxSpeechEnc.exe"
        strTempFile = Me.OutputFileName
        ' Arguments are joined with commas in a single token, quoted so that paths with spaces stay
        ' in it.
        Dim strShell As String = Chr(34) & "D,PCM," & Me.InputFileName & "," & strTempFile & ",0,0,0,0,0)" & Chr(34)

        Dim p As Process = Process.Start(New ProcessStartInfo(strCMD, strShell) With {.WindowStyle = ProcessWindowStyle.Hidden})
        p.WaitForExit()
        Return p.ExitCode = 0
    End Function
    ''' <summary>
    ''' Returns a comma-separated list naming the same extensions that the Select Case in Decode
    ''' handles; formats reached only through Winamp plugins are not listed.
    ''' </summary>
    Public Function GetDecoderSupportedFormats() As String
        Dim strFormats As String
        strFormats = ".mp3,.mp2,.mp1,.wav,.aiff,.ogg,.flac,.mpc,.mpp,.mp+,.ofr,.ofs,.tta,.wv,.mp4,.aac,.m4a,.mov"
        strFormats = strFormats & ",.ape,.apl,.spx,.la,.cda,.shn,.pac,.als,.rka,.tak,.br5,.br4,.br3,.ac3,.wma,.wmv,.opus"
        Return strFormats
    End Function
End Class
