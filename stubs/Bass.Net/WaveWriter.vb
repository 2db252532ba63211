' Stand-in for BASS.NET's Un4seen.Bass.Misc.WaveWriter: writes a RIFF/WAVE file in a channel's format.
Namespace Un4seen.Bass.Misc

    Public Class WaveWriter
        Private ReadOnly w As BinaryWriter
        Private ReadOnly rewrite As Boolean

        ''' <summary>The rate and channels come from the channel; with rewrite the sizes are set on Close.</summary>
        Public Sub New(ByVal fileName As String, ByVal channel As Integer, ByVal bitsPerSample As Integer, ByVal rewrite As Boolean)
            Dim s As Bass.Stream = Bass.GetStream(channel)
            Me.rewrite = rewrite
            w = New BinaryWriter(New FileStream(fileName, FileMode.Create))
            Dim align As Short = CShort(s.Chans * bitsPerSample \ 8)
            w.Write(Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(36) : w.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            w.Write(16) : w.Write(1S) : w.Write(CShort(s.Chans)) : w.Write(s.Rate) : w.Write(s.Rate * align) : w.Write(align) : w.Write(CShort(bitsPerSample))
            w.Write(Text.Encoding.ASCII.GetBytes("data")) : w.Write(0)
        End Sub

        ''' <summary>Writes length bytes of the samples.</summary>
        Public Sub Write(ByVal buffer As Short(), ByVal length As Integer)
            If length <= 0 Then Exit Sub
            Dim bytes(length - 1) As Byte
            System.Buffer.BlockCopy(buffer, 0, bytes, 0, length)
            w.Write(bytes)
        End Sub

        Public Sub Close()
            If rewrite Then
                Dim size As Integer = CInt(w.BaseStream.Length)
                w.Seek(4, SeekOrigin.Begin) : w.Write(size - 8)
                w.Seek(40, SeekOrigin.Begin) : w.Write(size - 44)
            End If
            w.Close()
        End Sub
    End Class

End Namespace
