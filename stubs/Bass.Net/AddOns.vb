' Stand-in for BASS.NET's add-ons (Un4seen.Bass.AddOn.*): each format's stream is made like Bass's own,
' by Debian's ffmpeg; no Winamp plug-in (Windows DLLs) can load here; the WMA encoder is not available.

Namespace Un4seen.Bass.AddOn.Flac
    Public NotInheritable Class BassFlac
        Public Shared Function BASS_FLAC_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As BASSFlag) As Integer
            Return Bass.BASS_StreamCreateFile(file, offset, length, flags)
        End Function
    End Class
End Namespace

Namespace Un4seen.Bass.AddOn.Mpc
    Public NotInheritable Class BassMpc
        Public Shared Function BASS_MPC_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As BASSFlag) As Integer
            Return Bass.BASS_StreamCreateFile(file, offset, length, flags)
        End Function
    End Class
End Namespace

Namespace Un4seen.Bass.AddOn.Ofr
    Public NotInheritable Class BassOfr
        Public Shared Function BASS_OFR_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As BASSFlag) As Integer
            Return Bass.BASS_StreamCreateFile(file, offset, length, flags)
        End Function
    End Class
End Namespace

Namespace Un4seen.Bass.AddOn.Tta
    Public NotInheritable Class BassTta
        Public Shared Function BASS_TTA_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As BASSFlag) As Integer
            Return Bass.BASS_StreamCreateFile(file, offset, length, flags)
        End Function
    End Class
End Namespace

Namespace Un4seen.Bass.AddOn.Wv
    Public NotInheritable Class BassWv
        Public Shared Function BASS_WV_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As BASSFlag) As Integer
            Return Bass.BASS_StreamCreateFile(file, offset, length, flags)
        End Function
    End Class
End Namespace

Namespace Un4seen.Bass.AddOn.Aac
    Public NotInheritable Class BassAac
        Public Shared Function BASS_AAC_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As BASSFlag) As Integer
            Return Bass.BASS_StreamCreateFile(file, offset, length, flags)
        End Function
    End Class
End Namespace

Namespace Un4seen.Bass.AddOn.Ape
    Public NotInheritable Class BassApe
        Public Shared Function BASS_APE_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As BASSFlag) As Integer
            Return Bass.BASS_StreamCreateFile(file, offset, length, flags)
        End Function
    End Class
End Namespace

Namespace Un4seen.Bass.AddOn.Spx
    Public NotInheritable Class BassSpx
        Public Shared Function BASS_SPX_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As BASSFlag) As Integer
            Return Bass.BASS_StreamCreateFile(file, offset, length, flags)
        End Function
    End Class
End Namespace

Namespace Un4seen.Bass.AddOn.Opus
    Public NotInheritable Class BassOpus
        Public Shared Function BASS_OPUS_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As BASSFlag) As Integer
            Return Bass.BASS_StreamCreateFile(file, offset, length, flags)
        End Function
    End Class
End Namespace

Namespace Un4seen.Bass.AddOn.Ac3
    Public NotInheritable Class BassAc3
        Public Shared Function BASS_AC3_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As BASSFlag) As Integer
            Return Bass.BASS_StreamCreateFile(file, offset, length, flags)
        End Function
    End Class
End Namespace

Namespace Un4seen.Bass.AddOn.Cd
    Public NotInheritable Class BassCd
        ''' <summary>A .cda file is a Windows CD track shortcut: ffmpeg gives no stream for it (0) here.</summary>
        Public Shared Function BASS_CD_StreamCreateFile(ByVal file As String, ByVal flags As BASSFlag) As Integer
            Return Bass.BASS_StreamCreateFile(file, 0, 0, flags)
        End Function
    End Class
End Namespace

Namespace Un4seen.Bass.AddOn.Wma
    Public NotInheritable Class BassWma
        Public Shared Function BASS_WMA_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As BASSFlag) As Integer
            Return Bass.BASS_StreamCreateFile(file, offset, length, flags)
        End Function

        ''' <summary>No WMA encoder here: opening one fails (0).</summary>
        Public Shared Function BASS_WMA_EncodeOpenFile(ByVal freq As Integer, ByVal chans As Integer, ByVal flags As Integer, ByVal bitrate As Integer, ByVal file As String) As Integer
            Return 0
        End Function

        ''' <summary>
        ''' Always returns False in this stub; the real BASS.NET call encodes the given samples and
        ''' returns True when that succeeds.
        ''' </summary>
        Public Shared Function BASS_WMA_EncodeWrite(ByVal handle As Integer, ByVal buffer As Short(), ByVal length As Integer) As Boolean
            Return False
        End Function

        ''' <summary>
        ''' Does nothing here, while the real call finishes encoding and closes the encoder and its
        ''' output file.
        ''' </summary>
        Public Shared Sub BASS_WMA_EncodeClose(ByVal handle As Integer)
        End Sub
    End Class
End Namespace

Namespace Un4seen.Bass.AddOn.Winamp
    Public Enum BASSWINAMPFindPlugin
        BASS_WINAMP_FIND_INPUT = 1
    End Enum

    ''' <summary>Winamp input plug-ins are Windows DLLs: none is found and none loads.</summary>
    Public NotInheritable Class BassWinamp
        Public Shared Function BASS_WINAMP_FindPlugins(ByVal pluginpath As String, ByVal flags As BASSWINAMPFindPlugin) As String()
            Return New String() {}
        End Function

        Public Shared Function BASS_WINAMP_LoadPlugin(ByVal file As String) As Integer
            Return 0
        End Function

        Public Shared Sub BASS_WINAMP_UnloadPlugin(ByVal handle As Integer)
        End Sub

        Public Shared Function BASS_WINAMP_GetExtentionsFilter(ByVal handle As Integer) As String
            Return ""
        End Function

        Public Shared Function BASS_WINAMP_StreamCreate(ByVal file As String, ByVal flags As BASSFlag) As Integer
            Return 0
        End Function

        Public Shared Sub FreeMe()
        End Sub
    End Class
End Namespace
