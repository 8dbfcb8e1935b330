' Settings handlers and encode pipelines for the Vorbis, AC3 and MP2 panels of the main form.
' Control handlers turn each control's state into an option fragment, such as " -ac 2", and store
' it in a matching text field. The Start buttons build command lines from those fields and run
' them in order through a new COMMANDFORM: ffmpeg makes a 16-bit PCM WAV in the temp folder, the
' optional normalizer runs on it, and the final encoder writes the output, which is then renamed
' into the output folder. Shared fields EncStopValue, CopyCancel and CopyingNOW connect these runs
' to the stop and copy controls.
Imports System.IO
Imports System.Text

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles text changes in the maximum-bitrate box, but it rebuilds the Vorbis rate option from
    ''' VorbisBitrateMode. Index 0 is quality mode, 1 is a single bitrate, and 2 is bitrate with
    ''' minimum and maximum. Each branch also enables only the controls that its mode reads.
    ''' </summary>
    Private Sub VorbisMaximumBitrateBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VorbisMaximumBitrateBox.TextChanged
        'Vorbis Bitrate/Quality Control
        If VorbisBitrateMode.SelectedIndex = 0 Then
            ' The invariant culture keeps a dot as the decimal mark on every locale. A spinner
            ' value of 3 gives " --quality 3.00".
            VorbisRSBitrateQ.Text = " --quality " & VorbisQUpDown.Value.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
            BitrateLabel3.Enabled = False
            VorbisBitrateBox.Enabled = False
            QLabel3.Enabled = True
            VorbisQScroll.Enabled = True
            VorbisQUpDown.Enabled = True
            LowestLabel3.Enabled = True
            HighestLabel3.Enabled = True
            VorbisMinimumBitrateBox.Enabled = False
            VorbisMaximumBitrateBox.Enabled = False
            MinimumLabel.Enabled = False
            MaximumLabel.Enabled = False
        ElseIf VorbisBitrateMode.SelectedIndex = 1 Then
            ' The bitrate box text is passed through as typed, with no check that it is numeric.
            VorbisRSBitrateQ.Text = " --bitrate " & VorbisBitrateBox.Text
            BitrateLabel3.Enabled = True
            VorbisBitrateBox.Enabled = True
            QLabel3.Enabled = False
            VorbisQScroll.Enabled = False
            VorbisQUpDown.Enabled = False
            LowestLabel3.Enabled = False
            HighestLabel3.Enabled = False
            VorbisMinimumBitrateBox.Enabled = False
            VorbisMaximumBitrateBox.Enabled = False
            MinimumLabel.Enabled = False
            MaximumLabel.Enabled = False
        ElseIf VorbisBitrateMode.SelectedIndex = 2 Then
            ' With the default values 128, 96 and 192 this gives " --bitrate 128 --min-bitrate 96
            ' --max-bitrate 192".
            VorbisRSBitrateQ.Text = " --bitrate " & VorbisBitrateBox.Text & " --min-bitrate " & VorbisMinimumBitrateBox.Text & " --max-bitrate " & VorbisMaximumBitrateBox.Text
            BitrateLabel3.Enabled = True
            VorbisBitrateBox.Enabled = True
            QLabel3.Enabled = False
            VorbisQScroll.Enabled = False
            VorbisQUpDown.Enabled = False
            LowestLabel3.Enabled = False
            HighestLabel3.Enabled = False
            VorbisMinimumBitrateBox.Enabled = True
            VorbisMaximumBitrateBox.Enabled = True
            MinimumLabel.Enabled = True
            MaximumLabel.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Each channel radio writes a fixed ffmpeg channel-count flag into VorbisRSFCh. The handlers
    ''' do not read Checked, so they run the same way when a button is unchecked.
    ''' </summary>
    Private Sub VorbisChRadio1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VorbisChRadio1.CheckedChanged
        VorbisRSFCh.Text = " -ac 1"
    End Sub
    Private Sub VorbisChRadio2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VorbisChRadio2.CheckedChanged
        VorbisRSFCh.Text = " -ac 2"
    End Sub
    Private Sub VorbisChRadio3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VorbisChRadio3.CheckedChanged
        VorbisRSFCh.Text = " -ac 6"
    End Sub
    Private Sub VorbisChRadio4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VorbisChRadio4.CheckedChanged
        ' An empty fragment leaves the -ac flag out of the command altogether.
        VorbisRSFCh.Text = ""
    End Sub
    ''' <summary>
    ''' This handler and the checkbox handler below share the same logic, so changing either control
    ''' gives the same result. While the box is checked, the -ar flag is dropped and the combo is
    ''' disabled.
    ''' </summary>
    Private Sub VorbisSamplerateCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VorbisSamplerateCombo.SelectedIndexChanged
        If VorbisSamplerateCheck.Checked = False Then
            VorbisRSFSamplerate.Text = " -ar " & VorbisSamplerateCombo.Text
            VorbisSamplerateCombo.Enabled = True
            SamplerateLabel3.Enabled = True
        ElseIf VorbisSamplerateCheck.Checked = True Then
            VorbisRSFSamplerate.Text = ""
            VorbisSamplerateCombo.Enabled = False
            SamplerateLabel3.Enabled = False
        End If
    End Sub
    Private Sub VorbisSamplerateCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VorbisSamplerateCheck.CheckedChanged
        If VorbisSamplerateCheck.Checked = False Then
            VorbisRSFSamplerate.Text = " -ar " & VorbisSamplerateCombo.Text
            VorbisSamplerateCombo.Enabled = True
            SamplerateLabel3.Enabled = True
        ElseIf VorbisSamplerateCheck.Checked = True Then
            VorbisRSFSamplerate.Text = ""
            VorbisSamplerateCombo.Enabled = False
            SamplerateLabel3.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Restores the Vorbis panel defaults. Setting these control properties can raise the change
    ''' handlers above, which rebuild the option fragments.
    ''' </summary>
    Private Sub VorbisDefBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VorbisDefBtn.Click
        VorbisBitrateMode.SelectedIndex = 0
        VorbisQScroll.Value = 300
        VorbisQUpDown.Value = 3

        VorbisBitrateBox.Text = "128"
        VorbisMinimumBitrateBox.Text = "96"
        VorbisMaximumBitrateBox.Text = "192"

        VorbisChRadio1.Checked = False
        VorbisChRadio2.Checked = False
        VorbisChRadio3.Checked = False
        ' Checking the fourth radio leaves VorbisRSFCh empty, so no -ac flag is sent.
        VorbisChRadio4.Checked = True

        VorbisSamplerateCombo.Text = "48000"
        ' Checking the box clears VorbisRSFSamplerate through its CheckedChanged handler, so the
        ' combo value of 48000 is not applied.
        VorbisSamplerateCheck.Checked = True

        ' Nothing converts to False for a Boolean property, so this unchecks the normalizer.
        VorbisNormalizerCheckBox.Checked = Nothing
        VorbisNormalizerUpDown.Value = 100
    End Sub
    ''' <summary>
    ''' Lets the user pick the oggenc2 executable, and stores the chosen path for later use in
    ''' OggCommand.
    ''' </summary>
    Private Sub ooggenc2BTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ooggenc2BTN.Click
        ' The file name is cleared first, so a cancelled dialog leaves it empty and the text box
        ' keeps its old path.
        OpenComponentDialog1.FileName = ""
        OpenComponentDialog1.Filter = "oggenc2 File|*.exe"
        OpenComponentDialog1.ShowDialog()
        If OpenComponentDialog1.FileName <> "" Then
            oggenc2TextBox.Text = OpenComponentDialog1.FileName
        End If
    End Sub
    ''' <summary>
    ''' Vorbis pipeline: copy the input if needed, convert it to WAV with ffmpeg, optionally
    ''' normalize, encode with oggenc2, then move the .ogg into the output folder. Each stage runs
    ''' only while EncStopValue is not 1, so setting it to 1 skips all later stages.
    ''' </summary>
    Private Sub VorbisEncodingStartBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VorbisEncodingStartBTN.Click
        ' A failing step goes to EncError, which names the file and the error and leaves the later
        ' steps out. The temp-file deletion at the end still runs.
        On Error GoTo EncError
        ' A fresh COMMANDFORM is created for each run and stored in the shared cm field.
        cm = New COMMANDFORM 'Set value for frm object
        INFORECEIVETEXT.Text = ""
        ' Takes the text after the last backslash. "C:\a\b.wav" gives "b.wav"; with no backslash,
        ' InStrRev returns 0 and the whole text is kept.
        EncFileName.Text = Mid$(inputfile.Text, InStrRev(inputfile.Text, "\") + 1)
        Dim OggCommand As String = ""
        Dim WaveCommand As String = ""
        Dim Counter
        Dim UnicodeFilename As String
        '------- UnicodeFilename check --------
        Dim UnicodeCheck As String = Nothing
        ' A round trip through the ANSI code page turns characters it cannot hold into "?".
        ' Finding a "?" therefore marks a name that the external tools may not open, so the file
        ' is first copied to an ASCII temp path.
        Dim UniBit As Byte() = Encoding.Default.GetBytes(inputfile.Text)
        Dim EncodChk As Encoding = Encoding.Default
        UnicodeCheck = EncodChk.GetString(UniBit)
        ' Nothing compared with an Integer is 0, so this test is true whenever InStr finds a "?"
        ' at any position.
        If InStr(UnicodeCheck, "?") <> Nothing Then
            INFORECEIVETEXT.AppendText("Unicode filename detected.")
            INFORECEIVETEXT.AppendText(Chr(13) & Chr(10))
            INFORECEIVETEXT.AppendText("-> Copying file to " & Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio")
            INFORECEIVETEXT.AppendText(Chr(13) & Chr(10))
            INFORECEIVETEXT.AppendText(Chr(13) & Chr(10))
            'Change File GroupBox Visible
            CopyingNOW = True
            FileGB.Visible = True
            ResumeSuspendPN.Visible = False
            'Copy to unicode incompatible file.
            Dim lpProgressRoutine As New CopyProgressRoutine(AddressOf CopyProgress)
            ' CopyFileEx returns zero on failure. CopyCancel is passed as the cancel flag and
            ' CopyProgress as the progress callback, and CopyingNOW stays True while the copy
            ' runs.
            Dim Copied As Integer = CopyFileEx(inputfile.Text, Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio", lpProgressRoutine, 0, CopyCancel, 0)
            'Change File GroupBox Invisible
            FileGB.Visible = False
            ResumeSuspendPN.Visible = True
            ' Resets the flags after the copy so that a cancel from this copy does not carry into
            ' the next run.
            CopyCancel = False
            CopyingNOW = False
            ' A failed copy that no stop asked for leaves nothing to encode.
            If Copied = 0 And EncStopValue <> 1 Then Err.Raise(75)
            ' Later stages read this name, not inputfile.Text, so they use the copy.
            UnicodeFilename = Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio" 'Set inputfile for tempfile
        Else
            UnicodeFilename = inputfile.Text 'Set inputfile for raw
        End If

        '------ Check Value Existing -------
        If EncStopValue <> 1 Then '检查 Core Slot的值
            'Wave Core Option
            WaveCommand = ffmpegTextBox.Text & " -y -i " & Chr(34) & UnicodeFilename & Chr(34) & VorbisReSultFFmpegValue.Text & " -f wav -acodec pcm_s16le -vn " & Chr(34) & Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav" & Chr(34)
            ' -y overwrites a WAV left from an earlier run, and -vn drops video.
            ' VorbisReSultFFmpegValue is inserted after the input, so its options apply to this
            ' conversion.
            cm.ExecuteCommand(WaveCommand) 'ffmepg.exeのプログラムを起動して

            If EncStopValue <> 1 Then '检查 Core Slot的值
                'Check the box normalizer
                If VorbisNormalizerCheckBox.Checked = True Then
                    ' The normalizer gets only the WAV path. The Ogg stage then reads that same
                    ' path, so any change the normalizer makes carries forward.
                    cm.ExecuteCommand(normalizeTextBox.Text & VorbisRSNormalizer.Text & " " & Chr(34) & Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav" & Chr(34))
                End If

                If EncStopValue <> 1 Then '检查 Core Slot的值
                    'Ogg Core Option
                    OggCommand = oggenc2TextBox.Text & VorbisReSultValue.Text & " " & Chr(34) & Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav" & Chr(34)
                    ' The rename below expects KAE_Audio_Temp.ogg beside the WAV, so this
                    ' encoder's output must land there.
                    cm.ExecuteCommand(OggCommand)

                    If EncStopValue <> 1 Then '检查 Core Slot的值
                        ' Dir returns an empty string when nothing matches, and Nothing equals an
                        ' empty string in a string comparison. This branch therefore runs only
                        ' when the plain name is already taken.
                        If Dir(outputfolder.Text & "\" & OutPutFileName.Text & ".ogg") <> Nothing Then
                            Counter = 2
                            ' If "song.ogg" and "song (2).ogg" both exist, the loop stops at 3 and
                            ' the file becomes "song (3).ogg".
                            While Dir(outputfolder.Text & "\" & OutPutFileName.Text & " " & "(" & Counter & ")" & ".ogg") <> Nothing
                                Counter = Counter + 1
                                ' Keeps the form responsive while the loop probes for a free name.
                                System.Windows.Forms.Application.DoEvents()
                            End While
                            ' Rename moves the file from the temp folder into the output folder
                            ' under the free name.
                            Rename(Environ("temp") & "\DalreTix\KAE_Audio_Temp.ogg", outputfolder.Text & "\" & OutPutFileName.Text & " " & "(" & Counter & ")" & ".ogg")
                        Else
                            Rename(Environ("temp") & "\DalreTix\KAE_Audio_Temp.ogg", outputfolder.Text & "\" & OutPutFileName.Text & ".ogg")
                        End If
                    End If
                End If
            End If
        End If

Cleanup:
        ' Errors are ignored from here on, so a file that cannot be deleted does not re-enter
        ' EncError.
        On Error Resume Next
        'Delete tempfile
        If Dir(Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio") <> Nothing Then
            ' Both the input copy and the intermediate WAV are removed whether the run succeeded,
            ' stopped or failed.
            My.Computer.FileSystem.DeleteFile(Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio")
        End If

        'Delete tempfile
        If Dir(Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav") <> Nothing Then
            My.Computer.FileSystem.DeleteFile(Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav")
        End If
        ' Stops the normal path before it reaches the error block.
        Exit Sub
EncError:
        MsgBox(inputfile.Text & vbCrLf & Err.Description, MsgBoxStyle.OkOnly)
        ' Resume clears the error state and continues at Cleanup, so temp files are still removed
        ' after a reported failure.
        Resume Cleanup
    End Sub
    ''' <summary>
    ''' Appends "k" to the chosen value, so 384 becomes " -ab 384k".
    ''' </summary>
    Private Sub FFmpegAC3BitrateBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegAC3BitrateBox.SelectedIndexChanged
        'FFmpeg AC3 Bitrate Control
        FFmpegAC3RSFBitrate.Text = " -ab " & FFmpegAC3BitrateBox.Text & "k"
    End Sub
    Private Sub FFmpegAC3ChRadio1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegAC3ChRadio1.CheckedChanged
        FFmpegAC3RSFCh.Text = " -ac 1"
    End Sub
    Private Sub FFmpegAC3ChRadio2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegAC3ChRadio2.CheckedChanged
        FFmpegAC3RSFCh.Text = " -ac 2"
    End Sub
    Private Sub FFmpegAC3ChRadio3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegAC3ChRadio3.CheckedChanged
        FFmpegAC3RSFCh.Text = " -ac 6"
    End Sub
    Private Sub FFmpegAC3ChRadio4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegAC3ChRadio4.CheckedChanged
        FFmpegAC3RSFCh.Text = ""
    End Sub
    Private Sub FFmpegAC3SamplerateCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegAC3SamplerateCombo.SelectedIndexChanged
        If FFmpegAC3SamplerateCheck.Checked = False Then
            FFmpegAC3RSFSamplerate.Text = " -ar " & FFmpegAC3SamplerateCombo.Text
            FFmpegAC3SamplerateCombo.Enabled = True
            SamplerateLabel4.Enabled = True
        ElseIf FFmpegAC3SamplerateCheck.Checked = True Then
            FFmpegAC3RSFSamplerate.Text = ""
            FFmpegAC3SamplerateCombo.Enabled = False
            SamplerateLabel4.Enabled = False
        End If
    End Sub
    Private Sub FFmpegAC3SamplerateCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegAC3SamplerateCheck.CheckedChanged
        If FFmpegAC3SamplerateCheck.Checked = False Then
            FFmpegAC3RSFSamplerate.Text = " -ar " & FFmpegAC3SamplerateCombo.Text
            FFmpegAC3SamplerateCombo.Enabled = True
            SamplerateLabel4.Enabled = True
        ElseIf FFmpegAC3SamplerateCheck.Checked = True Then
            FFmpegAC3RSFSamplerate.Text = ""
            FFmpegAC3SamplerateCombo.Enabled = False
            SamplerateLabel4.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Restores AC3 defaults: 384 bitrate, the fourth channel radio (no -ac flag), the sample-rate
    ''' checkbox checked, and the normalizer off at 100.
    ''' </summary>
    Private Sub FFmpegAC3DefBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegAC3DefBtn.Click
        FFmpegAC3BitrateBox.Text = "384"

        FFmpegAC3ChRadio1.Checked = False
        FFmpegAC3ChRadio2.Checked = False
        FFmpegAC3ChRadio3.Checked = False
        FFmpegAC3ChRadio4.Checked = True

        FFmpegAC3SamplerateCombo.Text = "48000"
        FFmpegAC3SamplerateCheck.Checked = True

        FFmpegAC3NormalizerCheckBox.Checked = Nothing
        FFmpegAC3NormalizerUpDown.Value = 100
    End Sub
    ''' <summary>
    ''' AC3 pipeline. It follows the same copy, WAV, normalize and rename steps as the Vorbis one,
    ''' but it runs ffmpeg a second time to encode the WAV to .ac3.
    ''' </summary>
    Private Sub FFmpegAC3EncodingStartBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegAC3EncodingStartBTN.Click
        On Error GoTo EncError
        cm = New COMMANDFORM 'Set value for frm object
        INFORECEIVETEXT.Text = ""
        EncFileName.Text = Mid$(inputfile.Text, InStrRev(inputfile.Text, "\") + 1)
        Dim AC3command As String = ""
        Dim WaveCommand As String = ""
        Dim Counter
        Dim UnicodeFilename As String
        '------- UnicodeFilename check --------
        Dim UnicodeCheck As String = Nothing
        Dim UniBit As Byte() = Encoding.Default.GetBytes(inputfile.Text)
        Dim EncodChk As Encoding = Encoding.Default
        UnicodeCheck = EncodChk.GetString(UniBit)
        If InStr(UnicodeCheck, "?") <> Nothing Then
            INFORECEIVETEXT.AppendText("Unicode filename detected.")
            INFORECEIVETEXT.AppendText(Chr(13) & Chr(10))
            INFORECEIVETEXT.AppendText("-> Copying file to " & Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio")
            INFORECEIVETEXT.AppendText(Chr(13) & Chr(10))
            INFORECEIVETEXT.AppendText(Chr(13) & Chr(10))
            'Change File GroupBox Visible
            CopyingNOW = True
            FileGB.Visible = True
            ResumeSuspendPN.Visible = False
            'Copy to unicode incompatible file.
            Dim lpProgressRoutine As New CopyProgressRoutine(AddressOf CopyProgress)
            Dim Copied As Integer = CopyFileEx(inputfile.Text, Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio", lpProgressRoutine, 0, CopyCancel, 0)
            'Change File GroupBox Invisible
            FileGB.Visible = False
            ResumeSuspendPN.Visible = True
            CopyCancel = False
            CopyingNOW = False
            ' A failed copy that no stop asked for leaves nothing to encode.
            If Copied = 0 And EncStopValue <> 1 Then Err.Raise(75)
            UnicodeFilename = Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio" 'Set inputfile for tempfile
        Else
            UnicodeFilename = inputfile.Text 'Set inputfile for raw
        End If

        '------ Check Value Existing -------
        If EncStopValue <> 1 Then
            'Wave Core Option
            WaveCommand = ffmpegTextBox.Text & " -y -i " & Chr(34) & UnicodeFilename & Chr(34) & " -f wav -acodec pcm_s16le -vn " & Chr(34) & Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav" & Chr(34)
            ' Unlike the Vorbis path, this WAV step takes no panel options. Bitrate, channel and
            ' rate options are applied only at the AC3 step.
            cm.ExecuteCommand(WaveCommand) 'ffmepg.exeのプログラムを起動して

            If EncStopValue <> 1 Then '检查 Core Slot的值
                'Check the box normalizer
                If FFmpegAC3NormalizerCheckBox.Checked = True Then
                    cm.ExecuteCommand(normalizeTextBox.Text & FFmpegAC3RSNormalizer.Text & " " & Chr(34) & Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav" & Chr(34))
                End If

                If EncStopValue <> 1 Then '检查 Core Slot的值
                    'ffmpeg AC3 Core Option
                    AC3command = ffmpegTextBox.Text & " -y -i " & Chr(34) & Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav" & Chr(34) & FFmpegAC3ReSultFFmpegValue.Text & " -acodec ac3 -vn " & Chr(34) & Environ("temp") & "\DalreTix\KAE_Audio_Temp.ac3" & Chr(34)
                    ' Options from FFmpegAC3ReSultFFmpegValue go after the WAV input and before
                    ' -acodec ac3. -y overwrites an .ac3 left from an earlier run.
                    cm.ExecuteCommand(AC3command)

                    If EncStopValue <> 1 Then '检查 Core Slot的值
                        ' The same numbering rule as in the Vorbis path, here with the .ac3
                        ' extension: "name (2).ac3", "name (3).ac3" and so on.
                        If Dir(outputfolder.Text & "\" & OutPutFileName.Text & ".ac3") <> Nothing Then
                            Counter = 2
                            While Dir(outputfolder.Text & "\" & OutPutFileName.Text & " " & "(" & Counter & ")" & ".ac3") <> Nothing
                                Counter = Counter + 1
                                System.Windows.Forms.Application.DoEvents()
                            End While
                            Rename(Environ("temp") & "\DalreTix\KAE_Audio_Temp.ac3", outputfolder.Text & "\" & OutPutFileName.Text & " " & "(" & Counter & ")" & ".ac3")
                        Else
                            Rename(Environ("temp") & "\DalreTix\KAE_Audio_Temp.ac3", outputfolder.Text & "\" & OutPutFileName.Text & ".ac3")
                        End If
                    End If
                End If
            End If
        End If

Cleanup:
        On Error Resume Next
        'Delete tempfile
        If Dir(Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio") <> Nothing Then
            My.Computer.FileSystem.DeleteFile(Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio")
        End If

        'Delete tempfile
        If Dir(Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav") <> Nothing Then
            My.Computer.FileSystem.DeleteFile(Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav")
        End If
        Exit Sub
EncError:
        MsgBox(inputfile.Text & vbCrLf & Err.Description, MsgBoxStyle.OkOnly)
        Resume Cleanup
    End Sub
    ''' <summary>
    ''' Builds the MP2 bitrate fragment in the same way as the AC3 one, for example " -ab 128k".
    ''' </summary>
    Private Sub FFmpegMP2BitrateBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegMP2BitrateBox.SelectedIndexChanged
        'FFmpeg MP2 Bitrate Control
        FFmpegMP2RSFBitrate.Text = " -ab " & FFmpegMP2BitrateBox.Text & "k"
    End Sub
    ''' <summary>
    ''' The MP2 panel has only mono and stereo choices, each writing a fixed -ac flag.
    ''' </summary>
    Private Sub FFmpegMP2ChRadio1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegMP2ChRadio1.CheckedChanged
        FFmpegMP2RSFCh.Text = " -ac 1"
    End Sub
    Private Sub FFmpegMP2ChRadio2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegMP2ChRadio2.CheckedChanged
        FFmpegMP2RSFCh.Text = " -ac 2"
    End Sub
    Private Sub FFmpegMP2SamplerateCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegMP2SamplerateCombo.SelectedIndexChanged
        If FFmpegMP2SamplerateCheck.Checked = False Then
            FFmpegMP2RSFSamplerate.Text = " -ar " & FFmpegMP2SamplerateCombo.Text
            FFmpegMP2SamplerateCombo.Enabled = True
            SamplerateLabel5.Enabled = True
        ElseIf FFmpegMP2SamplerateCheck.Checked = True Then
            FFmpegMP2RSFSamplerate.Text = ""
            FFmpegMP2SamplerateCombo.Enabled = False
            SamplerateLabel5.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the MP2 combo handler: a checked box drops -ar and disables the combo and its label.
    ''' </summary>
    Private Sub FFmpegMP2SamplerateCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegMP2SamplerateCheck.CheckedChanged
        If FFmpegMP2SamplerateCheck.Checked = False Then
            FFmpegMP2RSFSamplerate.Text = " -ar " & FFmpegMP2SamplerateCombo.Text
            FFmpegMP2SamplerateCombo.Enabled = True
            SamplerateLabel5.Enabled = True
        ElseIf FFmpegMP2SamplerateCheck.Checked = True Then
            FFmpegMP2RSFSamplerate.Text = ""
            FFmpegMP2SamplerateCombo.Enabled = False
            SamplerateLabel5.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' MP2 defaults choose stereo through the second radio, with the sample-rate box checked so no
    ''' -ar flag is sent.
    ''' </summary>
    Private Sub FFmpegMP2DefBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegMP2DefBtn.Click
        FFmpegMP2BitrateBox.Text = "128"

        FFmpegMP2ChRadio1.Checked = False
        FFmpegMP2ChRadio2.Checked = True

        FFmpegMP2SamplerateCombo.Text = "48000"
        FFmpegMP2SamplerateCheck.Checked = True

        FFmpegMP2NormalizerCheckBox.Checked = Nothing
        FFmpegMP2NormalizerUpDown.Value = 100
    End Sub
End Class
