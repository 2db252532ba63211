' Wraps an external Speex command-line encoder as a host plugin. The host sets the source and
' destination paths through the two path properties, then calls processFile. processFile reads
' both fields directly, so both paths need to be set before it runs. It passes them quoted to
' speexenc.exe in the Encoder folder under the application directory. The other members return
' fixed strings or show message boxes.
Imports AddIns.Interfaces


Public Class SpeexEncoderPlugin
    Implements IPlugin
    Dim objHost As IHost
    Dim sFile As String
    Dim dFile As String

    Public Sub Initialize(ByVal Host As AddIns.Interfaces.IHost) Implements AddIns.Interfaces.IPlugin.Initialize
        objHost = Host
    End Sub

    ''' <summary>
    ''' Returns the category string "format", which the host gets through the interface.
    ''' </summary>
    Public Function TypeOfAddIn() As String Implements AddIns.Interfaces.IPlugin.TypeOfAddIn
        Return "format"
    End Function

    Public ReadOnly Property Name() As String Implements AddIns.Interfaces.IPlugin.Name
        Get
            Return "PelraVex Transcoder Speex AddIn"
        End Get
    End Property

    Public Property strSourceFile() As String Implements AddIns.Interfaces.IPlugin.strSourceFile
      Get 
        Return sFile
      End Get
      Set (ByVal Value As String)
        sFile = Value
      End Set
    End Property
    
    Public Property strDestinationFile() As String Implements AddIns.Interfaces.IPlugin.strDestinationFile
      Get 
        Return dFile
      End Get
      Set (ByVal Value As String)
        dFile = Value
      End Set
    End Property
    
    Public Function processFile() As Boolean Implements AddIns.Interfaces.IPlugin.processFile
      Dim strArguments As String 
      strArguments = ""
      ' Each path is wrapped in double quotes so a path with spaces stays one argument, e.g. C:\a
      ' b.wav and C:\a b.spx become ` "C:\a b.wav" "C:\a b.spx"`.
      strArguments += " " + Chr(34) + sFile + Chr(34) + " " + Chr(34) + dFile + Chr(34)
      ' Blocks until the encoder process exits, with its window hidden, so the destination file is
      ' finished when this returns; an exit code other than 0 gives False.
      Dim p As Process = Process.Start(New ProcessStartInfo(My.Application.Info.DirectoryPath + "\Encoder\speexenc.exe", strArguments) With {.WindowStyle = ProcessWindowStyle.Hidden})
      ' ExitCode can only be read after WaitForExit has returned.
      p.WaitForExit()
      Return p.ExitCode = 0
    End Function

    Public Function GetSuffix() As String Implements AddIns.Interfaces.IPlugin.GetSuffix
      ' The suffix is returned without a leading dot.
      Return "spx"
      End Function

    Public Sub ShowConfig() Implements AddIns.Interfaces.IPlugin.ShowConfig
      MsgBox("No config possible.",MsgBoxStyle.Information Or MsgBoxStyle.OkOnly,"Info")
    End Sub

    Public Sub About() Implements AddIns.Interfaces.IPlugin.About
      Dim strText As String
      strText = "PelraVex Transcoder Speex Addin" & vbLf
      strText += "(C) 2007,2012 by Alex Sample" & vbLf
      strText += "All rights reserved" & vbLf


      MsgBox(strText,MsgBoxStyle.Information Or MsgBoxStyle.OkOnly,"About")
    End Sub

    Public Function GetFormatLong() As String Implements AddIns.Interfaces.IPlugin.GetFormatLong
      Return "Speex Speach Audio (SPX)"
    End Function

    Private Function CreateOGGRule As String
      Return ""
    End Function
    
    
End Class
