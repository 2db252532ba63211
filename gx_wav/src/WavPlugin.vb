''' <summary>
''' A format add-in that the host drives through the plugin interface. The host sets the source and
''' destination paths, then calls processFile, which replaces any existing destination with a
''' straight copy of the source and does no transcoding. Success comes back as a Boolean, and any
''' exception from the delete or the copy is caught and turned into False. Initialize only stores
''' the host reference, and the other members return fixed strings or show message boxes.
''' </summary>
Public Class WavPlugin
    Implements AddIns.Interfaces.IPlugin

    Private objHost As AddIns.Interfaces.IHost
    Private sFile As String
    Private dFile As String

    Public Sub Initialize(ByVal Host As AddIns.Interfaces.IHost) Implements AddIns.Interfaces.IPlugin.Initialize
        objHost = Host
    End Sub
    Public Function TypeOfAddIn() As String Implements AddIns.Interfaces.IPlugin.TypeOfAddIn
        Return "format"
    End Function
    Public ReadOnly Property Name() As String Implements AddIns.Interfaces.IPlugin.Name
        Get
            Return "GermaniX Transcoder WAV AddIn"
        End Get
    End Property
    Public Property strSourceFile() As String Implements AddIns.Interfaces.IPlugin.strSourceFile
        Get
            Return sFile
        End Get
        Set(ByVal value As String)
            sFile = value
        End Set
    End Property
    Public Property strDestinationFile() As String Implements AddIns.Interfaces.IPlugin.strDestinationFile
        Get
            Return dFile
        End Get
        Set(ByVal value As String)
            dFile = value
        End Set
    End Property
    ''' <summary>
    ''' Both paths must be set first; if dFile is Nothing, the FileInfo constructor in FileExists
    ''' throws and the method returns False.
    ''' </summary>
    Public Function processFile() As Boolean Implements AddIns.Interfaces.IPlugin.processFile
        Try
            ' The old destination is deleted before copying, so if the copy then fails, False is
            ' returned and no destination file remains.
            If FileExists(dFile) Then
                Kill(dFile)
            End If
            FileCopy(sFile, dFile)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' FileInfo.Exists gives False for a missing file or a directory path instead of throwing.
    ''' </summary>
    Private Function FileExists(ByVal strFile As String) As Boolean

        Dim File As System.IO.FileInfo = New System.IO.FileInfo(strFile)
        If File.Exists Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' The extension is returned without a leading dot.
    ''' </summary>
    Public Function GetSuffix() As String Implements AddIns.Interfaces.IPlugin.GetSuffix
        Return "wav"
    End Function

    Public Sub ShowConfig() Implements AddIns.Interfaces.IPlugin.ShowConfig
        ' This add-in has no settings, so it only shows a notice.
        MsgBox("No config possible.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Info")
    End Sub

    Public Sub About() Implements AddIns.Interfaces.IPlugin.About

        Dim strLogAbout As String = "GermaniX Transcoder WAV (16Bit, 44,1kHz) Addin" & vbLf
        strLogAbout += "(C) 2008-2012 by Alex Sample" & vbLf
        strLogAbout += "All rights reserved" & vbLf
        MsgBox(strLogAbout, MsgBoxStyle.ApplicationModal + MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "About")
    End Sub

    Public Function GetFormatLong() As String Implements AddIns.Interfaces.IPlugin.GetFormatLong
        Return "WAV PCM Audio Addin (WAV)"
    End Function

    Private Function CreateTTA() As String
        Return ""
    End Function

End Class
