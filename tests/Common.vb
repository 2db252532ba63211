' What the tests share: files in a scratch folder, sox for test sounds, settings and controls by name.
Module Common

    Public ReadOnly BinDir As String = AppDomain.CurrentDomain.BaseDirectory

    Function Scratch(ByVal name As String) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "addins-tests")
        Directory.CreateDirectory(dir)
        Dim file As String = Path.Combine(dir, name)
        If IO.File.Exists(file) Then IO.File.Delete(file)
        Return file
    End Function

    ''' <summary>
    ''' Runs a program and returns what it printed on both outputs.
    ''' </summary>
    Function Run(ByVal program As String, ByVal arguments As String) As String
        Dim p As New Process
        p.StartInfo = New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        p.Start()
        Dim err As Threading.Tasks.Task(Of String) = p.StandardError.ReadToEndAsync()
        Dim out As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return out & err.Result
    End Function

    ''' <summary>
    ''' A 16-bit stereo 44.1 kHz WAV of a sine tone, made by sox.
    ''' </summary>
    Function MakeWav(ByVal name As String, Optional ByVal seconds As Double = 1, Optional ByVal gain As Double = -3) As String
        Dim file As String = Scratch(name)
        Run("sox", String.Format(Globalization.CultureInfo.InvariantCulture, "-n -r 44100 -c 2 -b 16 ""{0}"" synth {1} sine 440 gain {2}", file, seconds, gain))
        Return file
    End Function

    ''' <summary>
    ''' The My.Settings instance of the assembly that holds the type.
    ''' </summary>
    Function SettingsOf(ByVal t As Type) As ApplicationSettingsBase
        Dim s As Type = t.Assembly.GetTypes().First(Function(x) x.Name = "MySettings")
        Return CType(s.GetProperty("Default").GetValue(Nothing), ApplicationSettingsBase)
    End Function

    Function Ctl(ByVal f As Form, ByVal name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

End Module
