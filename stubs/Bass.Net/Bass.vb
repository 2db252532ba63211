' Stand-in for BASS.NET (Un4seen.Bass): only the members the add-ins call. A stream on a file is that
' file decoded by Debian's ffmpeg to 16-bit PCM (a temp WAV); playback is a device stand-in: no sound,
' the position advances with time. Registration never registers.
Namespace Un4seen.Bass

    Public NotInheritable Class BassNet
        ''' <summary>No key is accepted here: the registration check stays in force.</summary>
        Public Shared Sub Registration(ByVal eMail As String, ByVal registrationKey As String)
        End Sub

        Public Shared ReadOnly Property isRegistered As Boolean
            Get
                Return False
            End Get
        End Property
    End Class

    Public Enum BASSInit
        BASS_DEVICE_DEFAULT = 0
    End Enum

    <Flags()> Public Enum BASSFlag
        BASS_DEFAULT = 0
        BASS_STREAM_PRESCAN = &H20000
        BASS_STREAM_DECODE = &H200000
    End Enum

    Public Enum BASSActive
        BASS_ACTIVE_STOPPED = 0
        BASS_ACTIVE_PLAYING = 1
    End Enum

    Public NotInheritable Class Bass

        ''' <summary>A decoded file: its PCM data in a temp WAV, read position and play clock.</summary>
        Friend Class Stream
            Public TempFile As String, Data As FileStream, DataStart As Long, Length As Long
            Public Rate As Integer, Chans As Integer, Decode As Boolean
            Public Position As Long, Playing As Boolean, Started As DateTime
        End Class

        Private Shared inited As Boolean
        Private Shared nextHandle As Integer = &H10000
        Friend Shared ReadOnly Streams As New Dictionary(Of Integer, Stream)

        Public Shared Function BASS_Init(ByVal device As Integer, ByVal freq As Integer, ByVal flags As BASSInit, ByVal win As IntPtr, ByVal clsid As Guid) As Boolean
            If inited Then Return False
            inited = True
            Return True
        End Function

        Public Shared Function BASS_Free() As Boolean
            For Each h As Integer In New List(Of Integer)(Streams.Keys)
                BASS_StreamFree(h)
            Next
            If Not inited Then Return False
            inited = False
            Return True
        End Function

        Public Shared Function BASS_Stop() As Boolean
            For Each h As Integer In Streams.Keys
                BASS_ChannelPause(h)
            Next
            Return inited
        End Function

        ''' <summary>Decodes the file with ffmpeg; 0 when it cannot (or BASS is not initialised).</summary>
        Public Shared Function BASS_StreamCreateFile(ByVal file As String, ByVal offset As Long, ByVal length As Long, ByVal flags As BASSFlag) As Integer
            If Not inited OrElse Not IO.File.Exists(file) Then Return 0
            Dim s As New Stream With {.TempFile = Path.GetTempFileName(), .Decode = (flags And BASSFlag.BASS_STREAM_DECODE) <> 0}
            Dim p As New Process
            p.StartInfo = New ProcessStartInfo("ffmpeg", "-v error -nostdin -y -i """ & Path.GetFullPath(file) & """ -vn -map_metadata -1 -acodec pcm_s16le -f wav """ & s.TempFile & """") With {.UseShellExecute = False, .RedirectStandardError = True}
            p.Start()
            p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 OrElse Not ReadWave(s) Then
                If s.Data IsNot Nothing Then s.Data.Close()
                IO.File.Delete(s.TempFile)
                Return 0
            End If
            nextHandle += 1
            Streams(nextHandle) = s
            Return nextHandle
        End Function

        ''' <summary>Finds the format and data chunks of the WAV ffmpeg wrote.</summary>
        Private Shared Function ReadWave(ByVal s As Stream) As Boolean
            s.Data = New FileStream(s.TempFile, FileMode.Open, FileAccess.Read)
            Dim r As New BinaryReader(s.Data)
            If s.Data.Length < 12 Then Return False
            s.Data.Position = 12
            While s.Data.Position + 8 <= s.Data.Length
                Dim id As String = New String(r.ReadChars(4)), size As Long = r.ReadUInt32()
                If id = "fmt " Then
                    r.ReadInt16()
                    s.Chans = r.ReadInt16()
                    s.Rate = r.ReadInt32()
                    s.Data.Position += size - 8
                ElseIf id = "data" Then
                    s.DataStart = s.Data.Position
                    s.Length = Math.Min(size, s.Data.Length - s.DataStart)
                    Return s.Rate > 0
                Else
                    s.Data.Position += size
                End If
            End While
            Return False
        End Function

        Friend Shared Function GetStream(ByVal handle As Integer) As Stream
            Dim s As Stream = Nothing
            Streams.TryGetValue(handle, s)
            Return s
        End Function

        Public Shared Function BASS_StreamFree(ByVal handle As Integer) As Boolean
            Dim s As Stream = GetStream(handle)
            If s Is Nothing Then Return False
            Streams.Remove(handle)
            s.Data.Close()
            IO.File.Delete(s.TempFile)
            Return True
        End Function

        ''' <summary>The position in bytes; a playing stream's advances with the time since it started.</summary>
        Private Shared Function Pos(ByVal s As Stream) As Long
            If s.Playing Then
                Dim p As Long = s.Position + CLng((DateTime.Now - s.Started).TotalSeconds * s.Rate) * s.Chans * 2
                If p >= s.Length Then
                    s.Playing = False
                    s.Position = s.Length
                Else
                    Return p
                End If
            End If
            Return s.Position
        End Function

        ''' <summary>Plays on the stand-in device (no sound). A decoding stream cannot be played.</summary>
        Public Shared Function BASS_ChannelPlay(ByVal handle As Integer, ByVal restart As Boolean) As Boolean
            Dim s As Stream = GetStream(handle)
            If s Is Nothing OrElse s.Decode Then Return False
            s.Position = If(restart OrElse Pos(s) >= s.Length, 0, Pos(s))
            s.Started = DateTime.Now
            s.Playing = True
            Return True
        End Function

        Public Shared Function BASS_ChannelPause(ByVal handle As Integer) As Boolean
            Dim s As Stream = GetStream(handle)
            If s Is Nothing OrElse Not s.Playing Then Return False
            s.Position = Pos(s)
            s.Playing = False
            Return True
        End Function

        Public Shared Function BASS_ChannelStop(ByVal handle As Integer) As Boolean
            Return BASS_ChannelPause(handle) OrElse GetStream(handle) IsNot Nothing
        End Function

        ''' <summary>A decoding stream is active until all its data is read; a playing one until it is paused or ends.</summary>
        Public Shared Function BASS_ChannelIsActive(ByVal handle As Integer) As BASSActive
            Dim s As Stream = GetStream(handle)
            If s Is Nothing Then Return BASSActive.BASS_ACTIVE_STOPPED
            If s.Decode Then Return If(s.Position < s.Length, BASSActive.BASS_ACTIVE_PLAYING, BASSActive.BASS_ACTIVE_STOPPED)
            Return If(s.Playing AndAlso Pos(s) < s.Length, BASSActive.BASS_ACTIVE_PLAYING, BASSActive.BASS_ACTIVE_STOPPED)
        End Function

        ''' <summary>Reads the next bytes (at most length) of a decoding stream into buffer; -1 at the end.</summary>
        Public Shared Function BASS_ChannelGetData(ByVal handle As Integer, ByVal buffer As Short(), ByVal length As Integer) As Integer
            Dim s As Stream = GetStream(handle)
            If s Is Nothing OrElse Not s.Decode OrElse s.Position >= s.Length Then Return -1
            Dim n As Integer = CInt(Math.Min(Math.Min(length, buffer.Length * 2), s.Length - s.Position))
            Dim bytes(n - 1) As Byte
            s.Data.Position = s.DataStart + s.Position
            n = s.Data.Read(bytes, 0, n)
            System.Buffer.BlockCopy(bytes, 0, buffer, 0, n)
            s.Position += n
            Return n
        End Function

        Public Shared Function BASS_ChannelGetLength(ByVal handle As Integer) As Long
            Dim s As Stream = GetStream(handle)
            Return If(s Is Nothing, -1, s.Length)
        End Function

        Public Shared Function BASS_ChannelGetPosition(ByVal handle As Integer) As Long
            Dim s As Stream = GetStream(handle)
            Return If(s Is Nothing, -1, Pos(s))
        End Function

    End Class

End Namespace
