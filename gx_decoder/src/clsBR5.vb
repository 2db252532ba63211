' Writes a copy of strSourceFile to strDestFile with every byte replaced by its complement, and
' hands WMA-to-WAV conversion to clsDecoder.
Imports System.Security
Imports System.IO
Imports Un4seen.Bass
Public Class clsBR5
    Public strSourceFile As String
    Public strDestFile As String

    Public Function InvertByteByByte() As Boolean
        Using fsInput As FileStream = New FileStream(Me.strSourceFile, FileMode.Open)
            Using fsOutput As FileStream = New FileStream(Me.strDestFile, FileMode.Create)
                Dim StartPos As Long = 1
                Dim readb As Byte
                ' The loop runs once per input byte, from 1 to Length, so it stops before ReadByte
                ' reaches the end of the stream.
                For i As Long = StartPos To fsInput.Length
                    readb = fsInput.ReadByte
                    ' Each byte maps to 255 minus itself, for example 200 becomes 55 and 0 becomes
                    ' 255, so running the inversion twice gives back the original bytes.
                    readb = 255 - readb
                    fsOutput.WriteByte(readb)
                Next
                fsInput.Close()
                fsOutput.Close()
            End Using
        End Using
    End Function


    Public Function CreateWavFromWma(ByVal strSourceFile As String, ByVal strDestFile As String) As Boolean
        Return New clsDecoder().initDecoder(strSourceFile, strDestFile)
    End Function


End Class
