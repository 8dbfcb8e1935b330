' Keeps the command-line option strings for the AAC and MP3 tabs in step with the form controls,
' and runs the MP3 encode. Each option handler writes one fragment, such as " --abr 128", into a
' result text control and enables only the controls that the chosen mode uses. The start button
' copies the input to a fixed temp file when needed and decodes it to a temp WAV with the ffmpeg
' path. It then optionally runs the normalizer on that WAV, encodes it with the lame path and the
' options in LAMEMP3ReSultValue, and renames the MP3 into the output folder. EncStopValue is
' checked between these steps, and CopyCancel and CopyingNOW are set around the copy.
Imports System.Management
Imports System.IO


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Maps the AAC mode index to a fragment. The box holds kilobits, and appending "000" gives
    ''' bits, so mode 0 with "128" yields " -br 128000" and mode 1 yields " -cbr 128000". Mode 2
    ''' ignores the box and uses the Q value, so 0.5 yields " -q 0.50". Any other index, such as -1
    ''' with nothing selected, leaves the text and the enabled states as they were.
    ''' </summary>
    Private Sub NeroAACBitrateBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeroAACBitrateBox.SelectedIndexChanged
        If NeroAACBitrateMode.SelectedIndex = 0 Then
            Me.NeroAACRSBitrateQ.Text = " -br " & NeroAACBitrateBox.Text & "000"
            Me.BitrateLabel.Enabled = True
            Me.NeroAACBitrateBox.Enabled = True
            Me.QLabel.Enabled = False
            Me.NeroAACQScroll.Enabled = False
            Me.NeroAACQUpDown.Enabled = False
            Me.LowestLabel.Enabled = False
            Me.HighestLabel.Enabled = False
        ElseIf NeroAACBitrateMode.SelectedIndex = 1 Then
            Me.NeroAACRSBitrateQ.Text = " -cbr " & NeroAACBitrateBox.Text & "000"
            Me.BitrateLabel.Enabled = True
            Me.NeroAACBitrateBox.Enabled = True
            Me.QLabel.Enabled = False
            Me.NeroAACQScroll.Enabled = False
            Me.NeroAACQUpDown.Enabled = False
            Me.LowestLabel.Enabled = False
            Me.HighestLabel.Enabled = False
        ElseIf NeroAACBitrateMode.SelectedIndex = 2 Then
            ' Invariant culture keeps the decimal point a dot for the encoder, even where the
            ' system culture uses a comma.
            Me.NeroAACRSBitrateQ.Text = " -q " & NeroAACQUpDown.Value.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
            Me.BitrateLabel.Enabled = False
            Me.NeroAACBitrateBox.Enabled = False
            Me.QLabel.Enabled = True
            Me.NeroAACQScroll.Enabled = True
            Me.NeroAACQUpDown.Enabled = True
            Me.LowestLabel.Enabled = True
            Me.HighestLabel.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Repeats the selection logic on TextChanged, so a bitrate typed by hand updates the fragment
    ''' as well as a picked one.
    ''' </summary>
    Private Sub NeroAACBitrateBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeroAACBitrateBox.TextChanged
        If NeroAACBitrateMode.SelectedIndex = 0 Then
            Me.NeroAACRSBitrateQ.Text = " -br " & NeroAACBitrateBox.Text & "000"
            Me.BitrateLabel.Enabled = True
            Me.NeroAACBitrateBox.Enabled = True
            Me.QLabel.Enabled = False
            Me.NeroAACQScroll.Enabled = False
            Me.NeroAACQUpDown.Enabled = False
            Me.LowestLabel.Enabled = False
            Me.HighestLabel.Enabled = False
        ElseIf NeroAACBitrateMode.SelectedIndex = 1 Then
            Me.NeroAACRSBitrateQ.Text = " -cbr " & NeroAACBitrateBox.Text & "000"
            Me.BitrateLabel.Enabled = True
            Me.NeroAACBitrateBox.Enabled = True
            Me.QLabel.Enabled = False
            Me.NeroAACQScroll.Enabled = False
            Me.NeroAACQUpDown.Enabled = False
            Me.LowestLabel.Enabled = False
            Me.HighestLabel.Enabled = False
        ElseIf NeroAACBitrateMode.SelectedIndex = 2 Then
            Me.NeroAACRSBitrateQ.Text = " -q " & NeroAACQUpDown.Value.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
            Me.BitrateLabel.Enabled = False
            Me.NeroAACBitrateBox.Enabled = False
            Me.QLabel.Enabled = True
            Me.NeroAACQScroll.Enabled = True
            Me.NeroAACQUpDown.Enabled = True
            Me.LowestLabel.Enabled = True
            Me.HighestLabel.Enabled = True
        End If
    End Sub

    Private Sub Nero_AAC_TAB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Nero_AAC_TAB.Click

    End Sub

    ''' <summary>
    ''' Maps the LAME mode to a fragment. Unlike the AAC case, the bitrate goes in unscaled, so with
    ''' "128" mode 0 gives " --abr 128" and mode 1 gives " -b 128". Mode 2 gives the VBR quality
    ''' with two decimals, so 5 becomes " -V 5.00". Indexes outside 0 to 2 change nothing.
    ''' </summary>
    Private Sub LAMEMP3BitrateMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LAMEMP3BitrateMode.SelectedIndexChanged
        If LAMEMP3BitrateMode.SelectedIndex = 0 Then
            Me.LAMEMP3RSBitrateQ.Text = " --abr " & LAMEMP3BitrateBox.Text
            Me.BitrateLabel2.Enabled = True
            Me.LAMEMP3BitrateBox.Enabled = True
            QLabel2.Enabled = False
            LAMEMP3QScroll.Enabled = False
            LAMEMP3QUpDown.Enabled = False
            Me.LowestLabel2.Enabled = False
            Me.HighestLabel2.Enabled = False
        ElseIf LAMEMP3BitrateMode.SelectedIndex = 1 Then
            Me.LAMEMP3RSBitrateQ.Text = " -b " & LAMEMP3BitrateBox.Text
            Me.BitrateLabel2.Enabled = True
            Me.LAMEMP3BitrateBox.Enabled = True
            QLabel2.Enabled = False
            LAMEMP3QScroll.Enabled = False
            LAMEMP3QUpDown.Enabled = False
            Me.LowestLabel2.Enabled = False
            Me.HighestLabel2.Enabled = False
        ElseIf LAMEMP3BitrateMode.SelectedIndex = 2 Then
            Me.LAMEMP3RSBitrateQ.Text = " -V " & LAMEMP3QUpDown.Value.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
            Me.BitrateLabel2.Enabled = False
            Me.LAMEMP3BitrateBox.Enabled = False
            QLabel2.Enabled = True
            LAMEMP3QScroll.Enabled = True
            LAMEMP3QUpDown.Enabled = True
            Me.LowestLabel2.Enabled = True
            Me.HighestLabel2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the LAME fragment when a bitrate is picked from the list, using the same mapping as
    ''' the mode handler.
    ''' </summary>
    Private Sub LAMEMP3BitrateBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LAMEMP3BitrateBox.SelectedIndexChanged
        If LAMEMP3BitrateMode.SelectedIndex = 0 Then
            Me.LAMEMP3RSBitrateQ.Text = " --abr " & LAMEMP3BitrateBox.Text
            Me.BitrateLabel2.Enabled = True
            Me.LAMEMP3BitrateBox.Enabled = True
            QLabel2.Enabled = False
            LAMEMP3QScroll.Enabled = False
            LAMEMP3QUpDown.Enabled = False
            Me.LowestLabel2.Enabled = False
            Me.HighestLabel2.Enabled = False
        ElseIf LAMEMP3BitrateMode.SelectedIndex = 1 Then
            Me.LAMEMP3RSBitrateQ.Text = " -b " & LAMEMP3BitrateBox.Text
            Me.BitrateLabel2.Enabled = True
            Me.LAMEMP3BitrateBox.Enabled = True
            QLabel2.Enabled = False
            LAMEMP3QScroll.Enabled = False
            LAMEMP3QUpDown.Enabled = False
            Me.LowestLabel2.Enabled = False
            Me.HighestLabel2.Enabled = False
        ElseIf LAMEMP3BitrateMode.SelectedIndex = 2 Then
            Me.LAMEMP3RSBitrateQ.Text = " -V " & LAMEMP3QUpDown.Value.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
            Me.BitrateLabel2.Enabled = False
            Me.LAMEMP3BitrateBox.Enabled = False
            QLabel2.Enabled = True
            LAMEMP3QScroll.Enabled = True
            LAMEMP3QUpDown.Enabled = True
            Me.LowestLabel2.Enabled = True
            Me.HighestLabel2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the LAME fragment on typed text too, so a hand-entered bitrate such as "192"
    ''' reaches the fragment without a list selection.
    ''' </summary>
    Private Sub LAMEMP3BitrateBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LAMEMP3BitrateBox.TextChanged
        If LAMEMP3BitrateMode.SelectedIndex = 0 Then
            Me.LAMEMP3RSBitrateQ.Text = " --abr " & LAMEMP3BitrateBox.Text
            Me.BitrateLabel2.Enabled = True
            Me.LAMEMP3BitrateBox.Enabled = True
            QLabel2.Enabled = False
            LAMEMP3QScroll.Enabled = False
            LAMEMP3QUpDown.Enabled = False
            Me.LowestLabel2.Enabled = False
            Me.HighestLabel2.Enabled = False
        ElseIf LAMEMP3BitrateMode.SelectedIndex = 1 Then
            Me.LAMEMP3RSBitrateQ.Text = " -b " & LAMEMP3BitrateBox.Text
            Me.BitrateLabel2.Enabled = True
            Me.LAMEMP3BitrateBox.Enabled = True
            QLabel2.Enabled = False
            LAMEMP3QScroll.Enabled = False
            LAMEMP3QUpDown.Enabled = False
            Me.LowestLabel2.Enabled = False
            Me.HighestLabel2.Enabled = False
        ElseIf LAMEMP3BitrateMode.SelectedIndex = 2 Then
            Me.LAMEMP3RSBitrateQ.Text = " -V " & LAMEMP3QUpDown.Value.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
            Me.BitrateLabel2.Enabled = False
            Me.LAMEMP3BitrateBox.Enabled = False
            QLabel2.Enabled = True
            LAMEMP3QScroll.Enabled = True
            LAMEMP3QUpDown.Enabled = True
            Me.LowestLabel2.Enabled = True
            Me.HighestLabel2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The scroll bar counts in hundredths of the quality value, so position 250 sets the up-down
    ''' to 2.5. Setting the up-down raises its ValueChanged handler, which writes the scroll bar
    ''' back and rebuilds the fragment again.
    ''' </summary>
    Private Sub LAMEMP3QScroll_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles LAMEMP3QScroll.Scroll
        LAMEMP3QUpDown.Value = LAMEMP3QScroll.Value / 100
        If LAMEMP3BitrateMode.SelectedIndex = 0 Then
            Me.LAMEMP3RSBitrateQ.Text = " --abr " & LAMEMP3BitrateBox.Text
            Me.BitrateLabel2.Enabled = True
            Me.LAMEMP3BitrateBox.Enabled = True
            QLabel2.Enabled = False
            ' Scrolling can only happen while mode 2 enables the bar, but these branches still
            ' restore the disabled state if the mode is 0 or 1.
            LAMEMP3QScroll.Enabled = False
            LAMEMP3QUpDown.Enabled = False
            Me.LowestLabel2.Enabled = False
            Me.HighestLabel2.Enabled = False
        ElseIf LAMEMP3BitrateMode.SelectedIndex = 1 Then
            Me.LAMEMP3RSBitrateQ.Text = " -b " & LAMEMP3BitrateBox.Text
            Me.BitrateLabel2.Enabled = True
            Me.LAMEMP3BitrateBox.Enabled = True
            QLabel2.Enabled = False
            LAMEMP3QScroll.Enabled = False
            LAMEMP3QUpDown.Enabled = False
            Me.LowestLabel2.Enabled = False
            Me.HighestLabel2.Enabled = False
        ElseIf LAMEMP3BitrateMode.SelectedIndex = 2 Then
            Me.LAMEMP3RSBitrateQ.Text = " -V " & LAMEMP3QUpDown.Value.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
            Me.BitrateLabel2.Enabled = False
            Me.LAMEMP3BitrateBox.Enabled = False
            QLabel2.Enabled = True
            LAMEMP3QScroll.Enabled = True
            LAMEMP3QUpDown.Enabled = True
            Me.LowestLabel2.Enabled = True
            Me.HighestLabel2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the up-down onto the scroll bar, so 2.35 becomes position 235. Setting a ScrollBar's
    ''' Value in code does not raise its Scroll event, which keeps the two handlers from calling
    ''' each other in a loop.
    ''' </summary>
    Private Sub LAMEMP3QUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LAMEMP3QUpDown.ValueChanged
        ' If the scaled value falls outside the scroll bar's range, the assignment fails, and this
        ' line lets the handler still go on to rebuild the fragment.
        On Error Resume Next
        LAMEMP3QScroll.Value = LAMEMP3QUpDown.Value * 100
        If LAMEMP3BitrateMode.SelectedIndex = 0 Then
            Me.LAMEMP3RSBitrateQ.Text = " --abr " & LAMEMP3BitrateBox.Text
            Me.BitrateLabel2.Enabled = True
            Me.LAMEMP3BitrateBox.Enabled = True
            QLabel2.Enabled = False
            LAMEMP3QScroll.Enabled = False
            LAMEMP3QUpDown.Enabled = False
            Me.LowestLabel2.Enabled = False
            Me.HighestLabel2.Enabled = False
        ElseIf LAMEMP3BitrateMode.SelectedIndex = 1 Then
            Me.LAMEMP3RSBitrateQ.Text = " -b " & LAMEMP3BitrateBox.Text
            Me.BitrateLabel2.Enabled = True
            Me.LAMEMP3BitrateBox.Enabled = True
            QLabel2.Enabled = False
            LAMEMP3QScroll.Enabled = False
            LAMEMP3QUpDown.Enabled = False
            Me.LowestLabel2.Enabled = False
            Me.HighestLabel2.Enabled = False
        ElseIf LAMEMP3BitrateMode.SelectedIndex = 2 Then
            Me.LAMEMP3RSBitrateQ.Text = " -V " & LAMEMP3QUpDown.Value.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
            Me.BitrateLabel2.Enabled = False
            Me.LAMEMP3BitrateBox.Enabled = False
            QLabel2.Enabled = True
            LAMEMP3QScroll.Enabled = True
            LAMEMP3QUpDown.Enabled = True
            Me.LowestLabel2.Enabled = True
            Me.HighestLabel2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Turns the channel-mode list position into LAME's -m letter, so index 0 gives " -m j" and
    ''' index 4 gives " -m m". Any other index leaves the previous fragment in place.
    ''' </summary>
    Private Sub LAMEMP3AudioModeCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LAMEMP3AudioModeCombo.SelectedIndexChanged
        If LAMEMP3AudioModeCombo.SelectedIndex = 0 Then
            Me.LAMEMP3RSAudioModeCombo.Text = " -m j"
        ElseIf LAMEMP3AudioModeCombo.SelectedIndex = 1 Then
            Me.LAMEMP3RSAudioModeCombo.Text = " -m s"
        ElseIf LAMEMP3AudioModeCombo.SelectedIndex = 2 Then
            Me.LAMEMP3RSAudioModeCombo.Text = " -m f"
        ElseIf LAMEMP3AudioModeCombo.SelectedIndex = 3 Then
            Me.LAMEMP3RSAudioModeCombo.Text = " -m d"
        ElseIf LAMEMP3AudioModeCombo.SelectedIndex = 4 Then
            Me.LAMEMP3RSAudioModeCombo.Text = " -m m"
        End If
    End Sub

    ''' <summary>
    ''' With the box checked, the chosen rate is passed on as is, so "48000" gives " --resample
    ''' 48000". With it unchecked, the fragment is emptied, so no resample option reaches the
    ''' command. Both branches also set whether the rate list is enabled.
    ''' </summary>
    Private Sub LAMEMP3SamplerateCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LAMEMP3SamplerateCombo.SelectedIndexChanged
        If LAMEMP3SamplerateCheck.Checked = True Then
            Me.LAMEMP3RSSamplerate.Text = " --resample " & LAMEMP3SamplerateCombo.Text
            Me.LAMEMP3SamplerateCombo.Enabled = True
            Me.SamplerateLabel2.Enabled = True
        ElseIf LAMEMP3SamplerateCheck.Checked = False Then
            Me.LAMEMP3RSSamplerate.Text = ""
            Me.LAMEMP3SamplerateCombo.Enabled = False
            Me.SamplerateLabel2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Uses the same logic as the rate-list handler, so ticking the box applies the rate already
    ''' shown without a new selection.
    ''' </summary>
    Private Sub LAMEMP3SamplerateCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LAMEMP3SamplerateCheck.CheckedChanged
        If LAMEMP3SamplerateCheck.Checked = True Then
            Me.LAMEMP3RSSamplerate.Text = " --resample " & LAMEMP3SamplerateCombo.Text
            Me.LAMEMP3SamplerateCombo.Enabled = True
            Me.SamplerateLabel2.Enabled = True
        ElseIf LAMEMP3SamplerateCheck.Checked = False Then
            Me.LAMEMP3RSSamplerate.Text = ""
            Me.LAMEMP3SamplerateCombo.Enabled = False
            Me.SamplerateLabel2.Enabled = False
        End If
    End Sub

    Private Sub LAMEMP3EncodingStartBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LAMEMP3EncodingStartBTN.Click
        Dim COMMAND As String
        Dim Counter As Object
        Dim COMMAND1 As String
        ' A failed step ends the chain at EncError, which names the file and the error and goes
        ' on to the temp cleanup at the end. EncStopValue decides whether later steps run.
        On Error GoTo EncError
        ' Each run gets a new COMMANDFORM, through which all three external tools are run.
        cm = New COMMANDFORM
        INFORECEIVETEXT.Text = ""
        ' Takes the part after the last backslash, so "C:\music\a.flac" shows "a.flac". With no
        ' backslash, InStrRev returns 0 and the whole text is kept.
        EncFileName.Text = Mid(inputfile.Text, InStrRev(inputfile.Text, "\") + 1)
        Dim myString As String
        Dim isThere As Boolean
        ' Round-trips the path through the system default code page. Characters that code page
        ' cannot hold come back as "?", which marks a name the command-line tools may fail to
        ' open.
        Dim temp() As Byte = System.Text.Encoding.Default.GetBytes(inputfile.Text)
        myString = System.Text.Encoding.Default.GetString(temp)
        ' The InStr position becomes a Boolean, so any match is True, which compares unequal to 0
        ' below.
        isThere = InStr(myString, "?")
        Dim COPYFILE As String
        If isThere <> 0 Then
            INFORECEIVETEXT.AppendText("Unicode filename detected.")
            INFORECEIVETEXT.AppendText(vbCrLf)
            INFORECEIVETEXT.AppendText("-> Copying file to " & Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio")
            INFORECEIVETEXT.AppendText(vbCrLf)
            INFORECEIVETEXT.AppendText(vbCrLf)
            ' CopyingNOW marks the copy in progress, and the file panel replaces the
            ' resume/suspend panel while it runs.
            CopyingNOW = True
            Me.FileGB.Visible = True
            Me.ResumeSuspendPN.Visible = False
            ' CopyFileEx reports progress through CopyProgress and reads CopyCancel as its cancel
            ' flag. It returns 0 when the copy fails or is cancelled.
            Dim Copied As Integer = CopyFileEx(inputfile.Text, Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio", AddressOf CopyProgress, _
                               0, CopyCancel, 0)
            Me.FileGB.Visible = False
            Me.ResumeSuspendPN.Visible = True
            ' Clears the cancel flag so that the next copy does not start out cancelled.
            CopyCancel = False
            CopyingNOW = False
            ' A failed copy that no stop asked for leaves nothing to encode.
            If Copied = 0 And EncStopValue <> 1 Then Err.Raise(75)
            ' From here on, COPYFILE is the only input path, so later steps never see the Unicode
            ' name.
            COPYFILE = Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio"
        Else
            COPYFILE = inputfile.Text
        End If
        If EncStopValue <> 1 Then
            ' Decodes any input to 16-bit little-endian PCM WAV with video dropped. The -y option
            ' overwrites a WAV left over from an earlier run.
            COMMAND = ffmpegTextBox.Text & " -y -i " & Chr(34) & COPYFILE & Chr(34) & " -f wav -acodec pcm_s16le -vn " & Chr(34) & Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav" & Chr(34)
            cm.ExecuteCommand(COMMAND)
            ' EncStopValue is read again after each external step, so a stop between steps skips
            ' all the steps that follow.
            If EncStopValue <> 1 Then
                If Me.LAMEMP3NormalizerCheckBox.Checked = True Then
                    ' The normalizer gets only the WAV path, so its option fragment must start
                    ' with a space and it works on the same file that the encoder then reads.
                    cm.ExecuteCommand(Me.normalizeTextBox.Text & Me.LAMEMP3RSNormalizer.Text & " " & Chr(34) & Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav" & Chr(34))
                End If
                If EncStopValue <> 1 Then
                    ' LAMEMP3ReSultValue.Text is appended right after the executable path, so it
                    ' must begin with a space, as every fragment built here does. The encoder
                    ' writes a temp MP3, which is moved afterwards.
                    COMMAND1 = Me.lameTextBox.Text & Me.LAMEMP3ReSultValue.Text & " " & Chr(34) & Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav" & Chr(34) & " " & Chr(34) & Environ("temp") & "\DalreTix\KAE_Audio_Temp.mp3" & Chr(34)
                    cm.ExecuteCommand(COMMAND1)
                    If EncStopValue <> 1 Then
                        ' Dir returns "" when no file matches. If "song.mp3" and "song (2).mp3"
                        ' both exist, the loop stops at Counter 3 and the result is "song
                        ' (3).mp3".
                        If Dir(outputfolder.Text & "\" & OutPutFileName.Text & ".mp3") <> "" Then
                            Counter = 2
                            While Dir(outputfolder.Text & "\" & OutPutFileName.Text & " (" & Counter & ")" & ".mp3") <> ""
                                Counter = Counter + 1
                                Application.DoEvents()
                            End While
                            ' Rename moves the temp MP3 to its final name. An error here, such as
                            ' a missing folder, goes to EncError.
                            Rename(Environ("temp") & "\DalreTix\KAE_Audio_Temp.mp3", outputfolder.Text & "\" & OutPutFileName.Text & " (" & Counter & ")" & ".mp3")
                        Else
                            Rename(Environ("temp") & "\DalreTix\KAE_Audio_Temp.mp3", outputfolder.Text & "\" & OutPutFileName.Text & ".mp3")
                        End If
                    End If
                End If
            End If
        End If
' Both the normal path and the error path end here, the error path through Resume Cleanup.
Cleanup:
        ' Keeps a failed delete from jumping back into EncError after the error handler has
        ' already run.
        On Error Resume Next
        ' The copied input and the decoded WAV are removed on every run, including stopped and
        ' failed ones. All runs share these fixed temp names, so only one encode can use them at a
        ' time.
        If Dir(Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio") <> "" Then
            My.Computer.FileSystem.DeleteFile(Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio")
        End If
        If Dir(Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav") <> "" Then
            My.Computer.FileSystem.DeleteFile(Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav")
        End If
        ' Stops the normal path from falling through into the error handler.
        Exit Sub
EncError:
        ' For example, Rename finds no MP3 when the encoder failed, or no output folder.
        MsgBox(inputfile.Text & vbCrLf & Err.Description, MsgBoxStyle.OkOnly)
        ' Clears the error and continues at Cleanup, so the temp files are removed after the
        ' message box.
        Resume Cleanup
    End Sub

    ''' <summary>
    ''' The file name is cleared first, so cancelling the dialog leaves it empty and the current
    ''' lame path is kept.
    ''' </summary>
    Private Sub olameBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles olameBTN.Click
        OpenComponentDialog1.FileName = ""
        OpenComponentDialog1.Filter = "lame File|*.exe"
        OpenComponentDialog1.ShowDialog()
        If OpenComponentDialog1.FileName <> "" Then
            lameTextBox.Text = OpenComponentDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Restores the MP3 defaults. Setting SelectedIndex and Checked raises the handlers above,
    ''' which rebuild the fragments. The scroll position 500 and the up-down value 5 agree under the
    ''' hundredths scale. Unchecking the rate box empties the resample fragment.
    ''' </summary>
    Private Sub LAMEMP3DefBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LAMEMP3DefBtn.Click
        Me.LAMEMP3BitrateMode.SelectedIndex = 0
        Me.LAMEMP3BitrateBox.Text = "128"
        Me.LAMEMP3QScroll.Value = 500
        Me.LAMEMP3QUpDown.Value = 5
        Me.LAMEMP3AudioModeCombo.SelectedIndex = 0
        Me.LAMEMP3SamplerateCombo.Text = "48000"
        Me.LAMEMP3SamplerateCheck.Checked = False
        Me.LAMEMP3NormalizerCheckBox.Checked = False
        Me.LAMEMP3NormalizerUpDown.Value = 100
    End Sub

End Class
