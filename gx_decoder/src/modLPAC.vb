Imports System.Runtime.InteropServices
Module modLPAC

    'These API routines encode or decode the indicated .PAC or .WAV file. Files saved in .PAC format are the
    'result of a lossless compression process. Four compression modes may be selected while encoding.
    'When encoding, Version can be set to a value 4, 5, or 6 which implies that output files will be
    'compatable with all versions of lpac codec.

    'Return values less than 0 indicate a fatal failure to decode or encode in the given mode. Values of 0
    'or greater indicate the number of frames/samples (depending upon the call) that were successfully
    'decoded/encoded. In the event of a non-fatal failure, iDecodedFrames or iEncodedSamples will be less
    'than both iReadFrames and iTotalFrames. The calling program may not know that the decoding/encoding
    'process was not completely successful unless this research is undertaken.

    'Always check the existence of and the size of the output file to determine the success of the process.


#Region "Prototypes"


    'long WINAPI EncodeWaveFile (const char *strInputFile, const char *strOutputFile, int Version, int CompMode, int JointStereo, long RA);
    <DllImport("lpac_codec_api.dll", SetLastError:=True, CharSet:=CharSet.Ansi, ExactSpelling:=True, EntryPoint:="EncodeWaveFile")> _
    Public Function EncodeWaveFile_dll(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef strInFile As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef strOutFile As String, ByVal Version As Integer, ByVal CompMode As Integer, ByVal Joint As Integer, ByVal RA As Integer) As Integer
    End Function

    'long WINAPI DecodePacFile (const char *strInputFile, const char *strOutputFile);
    <DllImport("lpac_codec_api.dll", SetLastError:=True, CharSet:=CharSet.Ansi, ExactSpelling:=True, EntryPoint:="DecodePacFile")> _
    Public Function DecodePacFile_dll(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef strInputFile As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef strOutputFile As String) As Integer
    End Function

#End Region
    Enum lpacEncoderReturn
        enSuccessfull = 0
        enEncoderConstructionFailed
        enFileOpenFailed
        enEncodingFailed
    End Enum
    Enum lpacDecoderReturn
        deSuccessfull = 0
        deCRCFaild
        deDecodingFailed
        deDecoderConstructionFaild
        deFileOpenFailed
    End Enum


    Structure lpacFormat
        Dim Compression As Long
        Dim JointStereo As Long
        Dim RandomAccess As Long
    End Structure

    Enum lpacRandomAccessOption
        raOFF
        raON
    End Enum
    Enum lpacJointStereoOption
        jsOFF
        jsON
    End Enum
    ''' <summary>
    ''' Numbered from 1, unlike the other enums here, which start at 0.
    ''' </summary>
    Enum lpacCompMode
        lpacFAST = 1
        lpacSimple = 2
        lpacMedium = 3
        lpacHigh = 4
        lpacExtraHigh = 5
    End Enum

	
	Function EncodeLPAC(ByVal strInputFile As String, ByVal strOutputFile As String, ByVal Version As Integer, ByVal CompMode As Integer, ByVal JointStereo As Integer, ByVal RA As Integer) As Integer
		' Any runtime error is swallowed, and res_long then keeps its initial -1, a fatal failure.
		On Error Resume Next
		Dim res_long As Long = -1
		
		' Whatever version is requested, 6 is always sent to the codec.
		If Version <> 6 Then
			Version = 6
		End If
		
		' The file paths are ByVal here, so anything the codec writes back through the ByRef
		' strings never reaches the caller.
		res_long = EncodeWaveFile_dll(strInputFile, strOutputFile, Version, CompMode, JointStereo, RA)
		
		' Negative results mean a fatal failure; otherwise this is the count of encoded samples.
		EncodeLPAC = CInt(res_long)
	End Function

	Function DecoderLPAC(ByVal strInputFile As String, ByVal strOutputFile As String) As Long
		' As in EncodeLPAC, a failed call leaves res at -1, a fatal failure.
		On Error Resume Next
		
		Dim res As Long = -1
		
		
		res = DecodePacFile_dll(strInputFile, strOutputFile)
		
		DecoderLPAC = res
		
		
	End Function
End Module
