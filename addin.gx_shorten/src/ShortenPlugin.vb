''' <summary>
''' Converts an audio file to Shorten format by passing its source and destination paths to an
''' external shorten.exe in the application's Encoder folder. The host passes itself to Initialize,
''' sets the source and destination path properties, and then calls processFile. processFile reads
''' both paths from the fields behind those properties, so both must be set before it is called. The
''' other members return fixed identifying strings or show message boxes.
''' </summary>
Public Class ShortenPlugin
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
            Return "PelraVex Transcoder Shorten AddIn"
        End Get
    End Property
    Public Property strSourceFile As String Implements AddIns.Interfaces.IPlugin.strSourceFile
        Get
            Return sFile
        End Get
        Set(ByVal Value As String)
            sFile = Value
        End Set
    End Property
    Public Property strDestinationFile As String Implements AddIns.Interfaces.IPlugin.strDestinationFile
        Get
            Return dFile
        End Get
        Set(ByVal Value As String)
            dFile = Value
        End Set
    End Property
    Public Function processFile() As Boolean Implements AddIns.Interfaces.IPlugin.processFile
        Dim sArguments As String = ""
        ' Each path is wrapped in double quotes so that a path containing spaces stays one
        ' argument, e.g. sFile C:\a b.wav gives ' "C:\a b.wav" "…"' with a leading space.
        sArguments += " """ + sFile + """ """ + dFile + """"
        ' The encoder window is hidden, and WaitForExit blocks until the encoder exits, so the
        ' destination file is finished before this returns; an exit code other than 0 gives False.
        Dim p As Process = Process.Start(New ProcessStartInfo(My.Application.Info.DirectoryPath + "\Encoder\shorten.exe", sArguments) With {.WindowStyle = ProcessWindowStyle.Hidden})
        p.WaitForExit()
        Return p.ExitCode = 0
    End Function
    Public Function GetSuffix() As String Implements AddIns.Interfaces.IPlugin.GetSuffix
        ' The suffix is given without a leading dot.
        Return "shn"
    End Function
    Public Sub ShowConfig() Implements AddIns.Interfaces.IPlugin.ShowConfig
        MsgBox("No config possible.", MsgBoxStyle.Information, "Info")
    End Sub
    Public Sub About() Implements AddIns.Interfaces.IPlugin.About
        Dim sAbout As String
        sAbout = "PelraVex Transcoder Shorten Addin" + vbLf
        sAbout += "(C) 2007,2012 by Jane Doe" + vbLf
        sAbout += "All rights reserved" + vbLf
        MsgBox(sAbout, MsgBoxStyle.Information, "About")
    End Sub
    Public Function GetFormatLong() As String Implements AddIns.Interfaces.IPlugin.GetFormatLong
        Return "Shorten Lossless Audio (SHN)"
    End Function
    Private Function CreateOGGRule() As String
        Return ""
    End Function
End Class
