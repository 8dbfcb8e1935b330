Imports System.IO

''' <summary>
''' Each test runs against a fresh MainForm from UI.WithMainForm. Encoding is driven through
''' FirstEncStrBtn, and the Encode helper both watches and steers the run while it is in progress.
''' </summary>
Public Class EncodingTests

    ' Starts the list with FirstEncStrBtn; While, if given, runs on every tick of a timer while the
    ' list is encoded. Hands back the message boxes shown.
    Private Shared Function Encode(ByVal Form As DalreTix.MainForm, Optional ByVal [While] As Action = Nothing) As List(Of String)
        ' A Windows.Forms.Timer ticks on the UI thread, so While only runs while that thread pumps
        ' messages during the encode and its message boxes, and it reads and clicks controls
        ' without cross-thread calls.
        Dim Watch As New Windows.Forms.Timer With {.Interval = 20}
        ' While is wrapped in a lambda so it can serve as the Tick handler.
        If [While] IsNot Nothing Then AddHandler Watch.Tick, Sub() [While]()
        Watch.Start()
        Try
            ' The Finally stops the timer even when an assertion or an exception ends the run, so
            ' While never fires during the caller's checks afterwards.
            Return UI.ClosingMessageBoxes(Sub() Form.FirstEncStrBtn.PerformClick())
        Finally
            Watch.Stop()
        End Try
    End Function

    ''' <summary>
    ''' Tab is the codec tab's index. Extension is what the output files end with, and Codec is the
    ''' name Media.Codec reports for them. For example, tab 1 writes .m4a files that report aac.
    ''' </summary>
    <Theory>
    <InlineData(0, "mp3", "mp3")>
    <InlineData(1, "m4a", "aac")>
    <InlineData(2, "ogg", "vorbis")>
    <InlineData(3, "ac3", "ac3")>
    <InlineData(4, "mp2", "mp2")>
    Public Sub EachCodecEncodesTheListIntoTheOutputFolder(ByVal Tab As Integer, ByVal Extension As String, ByVal Codec As String)
        UI.WithMainForm(Sub(Form)
                            ' The name given here goes with the check on "one (2).<ext>" further
                            ' down: the output for one.wav is expected to step aside to a numbered
                            ' name.
                            Dim Out = Media.OutputFolder("one." & Extension)
                            Form.outputfolder.Text = Out
                            UI.Drop(Form, Media.Wav("one.wav", 2), Media.Wav("two.wav", 1))
                            Form.CodecTabControl.SelectedIndex = Tab
                            ' The boxes are listed in tab order, so Normalizers(Tab) picks the
                            ' normalizer of the selected codec. For example, tab 3 gives
                            ' FFmpegAC3NormalizerCheckBox.
                            Dim Normalizers = {Form.LAMEMP3NormalizerCheckBox, Form.NeroAACNormalizerCheckBox, Form.VorbisNormalizerCheckBox,
                                               Form.FFmpegAC3NormalizerCheckBox, Form.FFmpegMP2NormalizerCheckBox}
                            Normalizers(Tab).Checked = True
                            Dim LogShown As Boolean
                            ' LogShown is a latch. Once any tick sees text in INFORECEIVETEXT,
                            ' OrElse keeps it True, so the check proves the log showed output at
                            ' some point during the run.
                            Dim Shown = Encode(Form, Sub() LogShown = LogShown OrElse Form.INFORECEIVETEXT.Text.Length > 0)
                            ' Exactly one box is expected: no error from either file and no extra
                            ' prompt before the finish message.
                            Assert.Equal(New String() {"Encoding finished."}, Shown)
                            Assert.True(LogShown)
                            Assert.Equal(Codec, Media.Codec(Path.Combine(Out, "one (2)." & Extension)))
                            Assert.Equal(Codec, Media.Codec(Path.Combine(Out, "two." & Extension)))
                            ' Nothing may be left behind in the work folder after a normal finish.
                            Assert.Empty(Media.WorkFiles())
                            ' Both the start button and the codec tabs must be usable again once
                            ' the run ends.
                            Assert.True(Form.FirstEncStrBtn.Enabled)
                            Assert.True(Form.CodecTabControl.Enabled)
                        End Sub)
    End Sub

    ' A file the tools can't read and a "?"-named one that is gone by the start: each is reported
    ' with its error, and the rest of the list is still encoded.
    <Theory>
    <InlineData(0, "mp3")>
    <InlineData(1, "m4a")>
    <InlineData(2, "ogg")>
    <InlineData(3, "ac3")>
    <InlineData(4, "mp2")>
    Public Sub AFailedFileIsReportedAndTheRestEncoded(ByVal Tab As Integer, ByVal Extension As String)
        ' The list holds one unreadable file, one missing file and one good file, in that order.
        ' The boxes are expected in the same order, followed by the finish message.
        UI.WithMainForm(Sub(Form)
                            Dim Out = Media.OutputFolder()
                            Form.outputfolder.Text = Out
                            Dim Folder = Path.GetDirectoryName(Media.Wav("two.wav", 1))
                            ' bad.mp3 holds plain text, so it has an audio extension but no audio
                            ' the tools can read.
                            File.WriteAllText(Path.Combine(Folder, "bad.mp3"), "no sound")
                            ' gone?.wav is never created, so it is listed but missing when the run
                            ' reaches it.
                            UI.Drop(Form, Path.Combine(Folder, "bad.mp3"), Path.Combine(Folder, "gone?.wav"), Media.Wav("two.wav", 1))
                            Form.CodecTabControl.SelectedIndex = Tab
                            Dim Shown = Encode(Form)
                            Assert.Equal(3, Shown.Count)
                            ' StartsWith is used because the tool's error text follows the path
                            ' and a CRLF, and that text is not pinned down here.
                            Assert.StartsWith(Path.Combine(Folder, "bad.mp3") & vbCrLf, Shown(0))
                            ' Unlike the bad file, the missing one gets a fixed message after its
                            ' path.
                            Assert.Equal(Path.Combine(Folder, "gone?.wav") & vbCrLf & "Path/File access error.", Shown(1))
                            Assert.Equal("Encoding finished.", Shown(2))
                            ' Only the good file may produce output. Neither failure may leave a
                            ' partial file in the output folder.
                            Assert.Equal(New String() {Path.Combine(Out, "two." & Extension)}, Directory.GetFiles(Out))
                            Assert.Empty(Media.WorkFiles())
                        End Sub)
    End Sub

    ' ffmpeg names its input in its output, and writes all its output at once for a short file.
    <Fact>
    Public Sub TheLogShowsAllOfEachToolsOutputInItsCharacters()
        ' The source name mixes Japanese and accented characters, so the log must carry them
        ' unchanged and without NUL characters, even though the tool writes all its output at
        ' once.
        UI.WithMainForm(Sub(Form)
                            Form.outputfolder.Text = Media.OutputFolder()
                            Dim Source = Path.Combine(Path.GetDirectoryName(Media.Wav("two.wav", 1)), "日本語 é.wav")
                            File.Copy(Media.Wav("two.wav", 1), Source, True)
                            UI.Drop(Form, Source)
                            ' Tab 4 is the MP2 codec, per the theory data above.
                            Form.CodecTabControl.SelectedIndex = 4
                            Assert.Equal(New String() {"Encoding finished."}, Encode(Form))
                            Dim Log = Form.INFORECEIVETEXT.Text
                            ' ffmpeg quotes its input path in its banner, so this match only
                            ' succeeds if the name survived intact.
                            Assert.Contains("from '" & Source & "'", Log)
                            Assert.DoesNotContain(CStr(ChrW(0)), Log)
                            ' Its closing summary, once for the WAV and once for the MP2.
                            Assert.Equal(2, Text.RegularExpressions.Regex.Matches(Log, "muxing overhead").Count)
                        End Sub)
    End Sub

    <Fact>
    Public Sub StopEndsTheRunningToolAndSkipsTheRest()
        ' Two files are listed, and Stop is clicked while the first is being encoded. The second
        ' must then never start and no output may remain.
        UI.WithMainForm(Sub(Form)
                            Dim Out = Media.OutputFolder()
                            Form.outputfolder.Text = Out
                            UI.Drop(Form, Media.Wav("long.wav", 600), Media.Wav("two.wav", 1))
                            Dim Shown = Encode(Form, Sub()
                                                         ' Stop is clicked once lame.exe is seen and the stop
                                                         ' button is visible. After that the button hides, so
                                                         ' the condition does not fire again.
                                                         If Form.EncStop.Visible AndAlso Media.ProcessState("lame.exe") IsNot Nothing Then Form.EncStop.PerformClick()
                                                     End Sub)
                            Assert.Equal(New String() {"Encoding stopped."}, Shown)
                            Assert.Null(Media.ProcessState("lame.exe"))
                            Assert.Empty(Directory.GetFiles(Out))
                            ' WorkFiles(True) must also be empty, which requires the work folder
                            ' to be cleared after a stop as well.
                            Assert.Empty(Media.WorkFiles(True))
                            Assert.False(Form.EncStop.Visible)
                        End Sub)
    End Sub

    <Fact>
    Public Sub SuspendHaltsTheToolAndResumeLetsItFinish()
        ' The test suspends lame.exe once, samples its state, waits more than a second, samples
        ' again and then resumes. The encode must still finish normally afterwards.
        UI.WithMainForm(Sub(Form)
                            Dim Out = Media.OutputFolder()
                            Form.outputfolder.Text = Out
                            UI.Drop(Form, Media.Wav("long.wav", 600))
                            Dim Suspended As String() = Nothing, Later As String() = Nothing, SuspendedAt As Date
                            Dim Shown = Encode(Form, Sub()
                                                         Dim Lame = Media.ProcessState("lame.exe")
                                                         If Lame Is Nothing Then Exit Sub
                                                         ' Suspended Is Nothing limits the click to once.
                                                         ' Checking SuspendBTN.Enabled avoids clicking before
                                                         ' the form allows it.
                                                         If Suspended Is Nothing AndAlso Form.SuspendBTN.Enabled Then
                                                             Form.SuspendBTN.PerformClick()
                                                             ' The 100 ms pause gives the suspend time to take
                                                             ' effect before the state is sampled.
                                                             Threading.Thread.Sleep(100)
                                                             Suspended = Media.ProcessState("lame.exe")
                                                             SuspendedAt = Now
                                                         ElseIf Later Is Nothing AndAlso Suspended IsNot Nothing AndAlso Now > SuspendedAt.AddSeconds(1) Then
                                                             Later = Lame
                                                             Form.ResumeBTN.PerformClick()
                                                         End If
                                                     End Sub)
                            Assert.Equal(New String() {"Encoding finished."}, Shown)
                            ' Both samples must show the "T" state, so the process stayed halted
                            ' for the whole gap.
                            Assert.Equal("T", Suspended(0))
                            Assert.Equal("T", Later(0))
                            ' The field at index 2 must be identical across the two samples, taken
                            ' over a second apart while suspended.
                            Assert.Equal(Suspended(2), Later(2))
                            Assert.Equal("mp3", Media.Codec(Path.Combine(Out, "long.mp3")))
                        End Sub)
    End Sub

    ' A "?" is what the ANSI round trip leaves of a character the code page can't hold: such a
    ' source is first copied to the work folder, with the copy's progress shown.
    <Fact>
    Public Sub ASourceNamedWithAQuestionMarkIsCopiedFirst()
        ' A source with "?" in its name goes through a copy step with its own progress bar. The
        ' test checks that the bar was shown, ended at 100 percent and then hid again.
        UI.WithMainForm(Sub(Form)
                            Dim Out = Media.OutputFolder()
                            Form.outputfolder.Text = Out
                            Dim Source = Path.Combine(Path.GetDirectoryName(Media.Wav("two.wav", 1)), "what?.wav")
                            File.Copy(Media.Wav("two.wav", 1), Source, True)
                            UI.Drop(Form, Source)
                            ' Rename refuses a "?" in the new name, as Windows does, so the output is named without it.
                            Form.FileListView.Items(0).SubItems(2).Text = "what"
                            Form.CodecTabControl.SelectedIndex = 4
                            Dim ProgressShown As Boolean
                            ' FileGB is sampled on ticks because it is hidden again by the end of
                            ' the run.
                            Dim Shown = Encode(Form, Sub() ProgressShown = ProgressShown OrElse Form.FileGB.Visible)
                            Assert.Equal(New String() {"Encoding finished."}, Shown)
                            ' The log must open with the notice of the copy.
                            Assert.StartsWith("Unicode filename detected.", Form.INFORECEIVETEXT.Text)
                            Assert.Equal(100, Form.FilePB.Value)
                            Assert.EndsWith("Bytes (100%)", Form.FileL.Text)
                            Assert.False(Form.FileGB.Visible)
                            Assert.Equal("mp2", Media.Codec(Path.Combine(Out, "what.mp2")))
                            Assert.Empty(Media.WorkFiles())
                        End Sub)
    End Sub

    ''' <summary>
    ''' The long source is renamed with a "?" so that it is copied first. Stop is clicked while that
    ''' copy is in progress.
    ''' </summary>
    <Fact>
    Public Sub StopDuringTheCopyCancelsIt()
        UI.WithMainForm(Sub(Form)
                            Dim Out = Media.OutputFolder()
                            Form.outputfolder.Text = Out
                            Dim Source = Path.Combine(Path.GetDirectoryName(Media.Wav("long.wav", 600)), "long?.wav")
                            ' The copy is reused when it already exists, so the large file is only
                            ' duplicated once.
                            If Not File.Exists(Source) Then File.Copy(Media.Wav("long.wav", 600), Source)
                            UI.Drop(Form, Source)
                            Dim Shown = Encode(Form, Sub()
                                                         ' FilePB.Value > 0 makes sure the copy has started
                                                         ' before Stop is clicked. The check at 211 makes
                                                         ' sure it had not finished.
                                                         If Form.FileGB.Visible AndAlso Form.FilePB.Value > 0 Then Form.EncStop.PerformClick()
                                                     End Sub)
                            Assert.Equal(New String() {"Encoding stopped."}, Shown)
                            Assert.True(Form.FilePB.Value < 100)
                            ' A cancelled copy leaves no output and nothing in the work folder.
                            Assert.Empty(Directory.GetFiles(Out))
                            Assert.Empty(Media.WorkFiles())
                        End Sub)
    End Sub

    ''' <summary>
    ''' Each precondition is broken in turn, and each start is expected to stop at a single box
    ''' naming that problem.
    ''' </summary>
    <Fact>
    Public Sub TheChecksBeforeTheStartRefuseIt()
        UI.WithMainForm(Sub(Form)
                            UI.Drop(Form, Media.Wav("two.wav", 1))
                            Assert.Equal(New String() {"Choose an output folder first."}, Encode(Form))
                            ' The path is well formed but the folder does not exist.
                            Form.outputfolder.Text = Path.Combine(Environ("temp"), "no such folder")
                            Assert.Equal(New String() {"The output folder does not exist."}, Encode(Form))
                            Form.outputfolder.Text = Media.OutputFolder()
                            Form.CodecTabControl.SelectedIndex = 2
                            Form.oggenc2TextBox.Text = "tools\oggenc9.exe"
                            Assert.Equal(New String() {"oggenc2.exe not found"}, Encode(Form))
                            ' The box for ffmpeg comes up while oggenc2 is still broken, so ffmpeg
                            ' is checked before oggenc2 on the Vorbis tab.
                            Form.ffmpegTextBox.Text = ""
                            Assert.Equal(New String() {"ffmpeg.exe not found"}, Encode(Form))
                            Form.CodecTabControl.SelectedIndex = 3
                            Form.FFmpegAC3NormalizerCheckBox.Checked = True
                            Form.TabControl.SelectedTab = Form.TabPage3
                            ' The defaults button restores settings, including the tool paths. The
                            ' output folder has to be set again right after it.
                            Form.ConDefBtn.PerformClick()
                            Form.outputfolder.Text = Media.OutputFolder()
                            Form.normalizeTextBox.Text = "tools\normalize9.exe"
                            ' normalize.exe is only checked because the AC3 normalizer is ticked
                            ' above.
                            Assert.Equal(New String() {"normalize.exe not found"}, Encode(Form))
                            Form.TabControl.SelectedTab = Form.TabPage1
                            Form.RemoveAllBTN.PerformClick()
                            ' With an empty list the start opens the Add dialog instead.
                            Assert.Equal(1, Encode(Form).Count)
                            Assert.Empty(Form.FileListView.Items)
                            Assert.True(Form.FirstEncStrBtn.Enabled)
                        End Sub)
    End Sub

    <Fact>
    Public Sub ClosingWhileEncodingIsRefused()
        ' The test tries to close the window while lame.exe runs, then stops the run. The refusal
        ' must come before the stop message, and the form must stay open.
        UI.WithMainForm(Sub(Form)
                            Form.outputfolder.Text = Media.OutputFolder()
                            UI.Drop(Form, Media.Wav("long.wav", 600))
                            Dim Tried As Boolean
                            Dim Shown = Encode(Form, Sub()
                                                         ' Tried limits this to the first tick on which
                                                         ' lame.exe is running.
                                                         If Tried Or Media.ProcessState("lame.exe") Is Nothing Then Exit Sub
                                                         Tried = True
                                                         ' The close is refused with a box, and the handler
                                                         ' then goes on to click Stop on the still-open form.
                                                         Form.Close()
                                                         Form.EncStop.PerformClick()
                                                     End Sub)
                            Assert.Equal(New String() {"Encoding is running. Stop it before closing the window.", "Encoding stopped."}, Shown)
                            Assert.False(Form.IsDisposed)
                            Assert.True(Form.Visible)
                            Assert.Empty(Media.WorkFiles(True))
                        End Sub)
    End Sub

    <Fact>
    Public Sub ThePriorityListSetsTheProgramsAndTheToolsPriority()
        ' Index 1 of the priority list is expected to give both this process and lame.exe a
        ' niceness of 10.
        UI.WithMainForm(Sub(Form)
                            Form.TabControl.SelectedTab = Form.TabPage3
                            Form.CPUPriorityList.SelectedIndex = 1
                            ' In /proc/<pid>/stat the remainder after the last ")" starts at the
                            ' state field, so index 16 is field 19, the nice value. Splitting at
                            ' the last ")" keeps a name containing spaces or parentheses from
                            ' shifting the fields.
                            Dim Own = File.ReadAllText("/proc/" & Process.GetCurrentProcess().Id & "/stat").Split(")"c).Last().Trim().Split(" "c)
                            Assert.Equal("10", Own(16))
                            Form.outputfolder.Text = Media.OutputFolder()
                            UI.Drop(Form, Media.Wav("long.wav", 600))
                            Dim Lame As String() = Nothing
                            Encode(Form, Sub()
                                             ' Lame keeps the first sample taken while lame.exe
                                             ' runs. Stop is clicked on that same tick.
                                             If Lame Is Nothing Then Lame = Media.ProcessState("lame.exe")
                                             If Lame IsNot Nothing Then Form.EncStop.PerformClick()
                                         End Sub)
                            ' The list is moved to index 2 once the run is over.
                            Form.CPUPriorityList.SelectedIndex = 2
                            Assert.Equal("10", Lame(1))
                            Assert.Empty(Media.WorkFiles(True))
                        End Sub)
    End Sub

End Class
