Imports System.IO

''' <summary>
''' Sound files made for the tests with sox, and ffprobe's view of what the program wrote.
''' </summary>
Friend Module Media
    Private ReadOnly Folder As String = Path.Combine(Environ("temp"), "media")

    Function Tool(ByVal Program As String, ByVal Arguments As String) As String
        Dim Info As New ProcessStartInfo(Program, Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using Started = Process.Start(Info)
            Dim Output = Started.StandardOutput.ReadToEnd()
            Started.WaitForExit()
            Return Output.Trim()
        End Using
    End Function

    ' A stereo sine WAV of the given length, made once.
    Function Wav(ByVal Name As String, ByVal Seconds As Integer) As String
        Dim File = Path.Combine(Folder, Name)
        If Not IO.File.Exists(File) Then
            Directory.CreateDirectory(Folder)
            Tool("sox", String.Format("-n -r 44100 -c 2 ""{0}"" synth {1} sine 440 vol 0.3", File, Seconds))
        End If
        Return File
    End Function

    Function Codec(ByVal File As String) As String
        Return Tool("ffprobe", String.Format("-v error -select_streams a:0 -show_entries stream=codec_name -of default=nw=1:nk=1 ""{0}""", File))
    End Function

    ' An empty output folder, holding only the given names.
    Function OutputFolder(ByVal ParamArray Names() As String) As String
        Dim Out = Path.Combine(Environ("temp"), "out " & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Out)
        For Each Name In Names
            IO.File.WriteAllText(Path.Combine(Out, Name), "")
        Next
        Return Out
    End Function

    ' The files the encoders leave in the work folder; a stopped tool's output is deleted.
    Function WorkFiles(Optional ByVal DeleteOutput As Boolean = False) As String()
        Dim Files = Directory.GetFiles(Path.Combine(Environ("temp"), "DalreTix"))
        If Not DeleteOutput Then Return Files
        Dim Output = Files.Where(Function(Name) Not Name.EndsWith(".wav") AndAlso Not Name.EndsWith(".audio")).ToArray()
        Array.ForEach(Output, AddressOf IO.File.Delete)
        Return Files.Except(Output).ToArray()
    End Function

    ' The program of that name (as /proc/PID/comm has it) that this process started and has not
    ' yet waited for: its state letter, nice value and CPU time in ticks.
    Function ProcessState(ByVal Name As String) As String()
        Dim Own = Process.GetCurrentProcess().Id.ToString()
        For Each Entry In Directory.GetDirectories("/proc")
            Try
                Dim Fields = IO.File.ReadAllText(Entry & "/stat").Split(")"c).Last().Trim().Split(" "c)
                If Fields(1) = Own AndAlso Fields(0) <> "Z" AndAlso IO.File.ReadAllText(Entry & "/comm").Trim() = Name Then
                    Return New String() {Fields(0), Fields(16), Fields(11)}
                End If
            Catch ex As IOException
            Catch ex As UnauthorizedAccessException
            End Try
        Next
        Return Nothing
    End Function
End Module
