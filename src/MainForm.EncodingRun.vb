' Runs the encoding screen of the form. A timer rebuilds command-line preview text from per-codec
' fragment labels, and the radio buttons and the sample-rate check box write those fragments. The
' start button checks the output folder and tool paths, then calls the selected codec's start
' handler once for each listed file in turn. Shared form state links these steps: EncodingValue is
' 1 while a batch runs, EncStopValue equal to 1 skips the remaining files, and hThread.Text holds
' the handle used by the suspend and resume buttons. Batch-changing controls are disabled during a
' run, re-enabled afterwards, and both flags are reset to 0.
Imports System.Diagnostics
Imports System.io
Imports System.Text
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub ReSultTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReSultTimer.Tick
        '\\ACプレビュー
        If CodecTabControl.SelectedTab.Text = "LAME MP3" Then
            LAMEMP3ReSultValue.Text = LAMEMP3RSBitrateQ.Text + LAMEMP3RSAudioModeCombo.Text + LAMEMP3RSSamplerate.Text
        ElseIf CodecTabControl.SelectedTab.Text = "Nero AAC" Then
            NeroAACReSultValue.Text = NeroAACRSProfile.Text + NeroAACRSBitrateQ.Text
            ' The previews are plain concatenations of the fragment labels, so NeroAACRSFCh " -ac
            ' 2" followed by NeroAACRSFSamplerate " -ar 44100" shows " -ac 2 -ar 44100".
            NeroAACReSultFFmpegValue.Text = NeroAACRSFCh.Text + NeroAACRSFSamplerate.Text
        ElseIf CodecTabControl.SelectedTab.Text = "Vorbis" Then
            VorbisReSultValue.Text = VorbisRSBitrateQ.Text
            VorbisReSultFFmpegValue.Text = VorbisRSFCh.Text + VorbisRSFSamplerate.Text
        ElseIf CodecTabControl.SelectedTab.Text = "FFmpeg AC-3" Then
            FFmpegAC3ReSultFFmpegValue.Text = FFmpegAC3RSFBitrate.Text + FFmpegAC3RSFCh.Text + FFmpegAC3RSFSamplerate.Text
        ElseIf CodecTabControl.SelectedTab.Text = "FFmpeg MP2" Then
            FFmpegMP2ReSultFFmpegValue.Text = FFmpegMP2RSFBitrate.Text + FFmpegMP2RSFCh.Text + FFmpegMP2RSFSamplerate.Text
        End If
    End Sub
    ''フォルダを開くーーーーー


    Private Sub OpenFolderBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFolderBTN.Click
        ' Explorer's /n switch opens a new window at the output folder, whose text is appended to
        ' the command exactly as typed.
        Shell("explorer.exe /n," & outputfolder.Text, AppWinStyle.NormalFocus)
    End Sub
    ''========ffmpegの場所参照
    Private Sub offmpegBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles offmpegBTN.Click
        ' Clearing the name first lets a cancelled dialog be told apart from a chosen file.
        OpenComponentDialog1.FileName = ""
        OpenComponentDialog1.Filter = "ffmpeg File|*.exe"

        OpenComponentDialog1.ShowDialog()
        ' A cancel leaves FileName empty, so the previously entered ffmpeg path is kept.
        If OpenComponentDialog1.FileName <> "" Then
            ffmpegTextBox.Text = OpenComponentDialog1.FileName
        End If
    End Sub
    ''リンク---------------
    Private Sub SiteLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SiteLink.LinkClicked
        System.Diagnostics.Process.Start("http://www.audio-encoder-site.example")
    End Sub
    ''=====Nero AAC Ch
    Private Sub NeroAACChRadio1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeroAACChRadio1.CheckedChanged
        ' Each channel fragment starts with a space so it can be appended directly after other
        ' fragments in the preview.
        NeroAACRSFCh.Text = " -ac 1"
    End Sub

    Private Sub NeroAACChRadio2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeroAACChRadio2.CheckedChanged
        NeroAACRSFCh.Text = " -ac 2"
    End Sub

    Private Sub NeroAACChRadio3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeroAACChRadio3.CheckedChanged
        NeroAACRSFCh.Text = " -ac 6"
    End Sub

    Private Sub NeroAACChRadio4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeroAACChRadio4.CheckedChanged
        ' An empty fragment adds no channel option, so ffmpeg keeps its own default channel count.
        NeroAACRSFCh.Text = ""
    End Sub

    ''' <summary>
    ''' Each change of the combo recomputes the fragment, but a checked box still wins and keeps the
    ''' fragment empty.
    ''' </summary>
    Private Sub NeroAACSamplerateCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeroAACSamplerateCombo.SelectedIndexChanged

        ' With the box unchecked, a combo text of 48000 yields the fragment " -ar 48000" and the
        ' combo stays usable.
        If NeroAACSamplerateCheck.Checked = False Then

            NeroAACRSFSamplerate.Text = " -ar " & NeroAACSamplerateCombo.Text
            NeroAACSamplerateCombo.Enabled = True
            SamplerateLabel.Enabled = True

        ElseIf NeroAACSamplerateCheck.Checked = True Then

            NeroAACRSFSamplerate.Text = ""
            NeroAACSamplerateCombo.Enabled = False
            SamplerateLabel.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' The same logic as the combo handler runs here, so the fragment and the enabled state agree
    ''' whichever of the two controls changed last.
    ''' </summary>
    Private Sub NeroAACSamplerateCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeroAACSamplerateCheck.CheckedChanged

        If NeroAACSamplerateCheck.Checked = False Then

            NeroAACRSFSamplerate.Text = " -ar " & NeroAACSamplerateCombo.Text
            NeroAACSamplerateCombo.Enabled = True
            SamplerateLabel.Enabled = True

        ElseIf NeroAACSamplerateCheck.Checked = True Then

            NeroAACRSFSamplerate.Text = ""
            NeroAACSamplerateCombo.Enabled = False
            SamplerateLabel.Enabled = False

        End If
    End Sub


    Private Sub InfoOuputTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoOuputTimer.Tick
        On Error Resume Next
        ' Errors are discarded so that a failing poll does not raise out of the timer tick.
        cm.INFORECEIVE()
    End Sub

    Private Sub SuspendBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuspendBTN.Click
        On Error Resume Next
        ' The thread handle is read from the hidden text of hThread, which is cleared at the end
        ' of each batch.
        SuspendThread(hThread.Text)

        ' Only one of Suspend and Resume is enabled at a time, so the thread is never suspended
        ' twice from this form.
        SuspendBTN.Enabled = False
        ResumeBTN.Enabled = True

        ' The IBeam cursor while paused matches the cursor shown when no batch is running.
        INFORECEIVETEXT.Cursor = System.Windows.Forms.Cursors.IBeam
    End Sub

    Private Sub ResumeBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResumeBTN.Click
        On Error Resume Next
        ' Re-enabling Suspend and switching back to the Arrow cursor restores the running state
        ' set when the batch started.
        ResumeThread(hThread.Text)

        SuspendBTN.Enabled = True
        ResumeBTN.Enabled = False

        INFORECEIVETEXT.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    Private Sub OpenSFolderBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenSFolderBTN.Click
        ' Uses the same Explorer command as OpenFolderBTN, so both buttons open the output folder.
        Shell("explorer.exe /n," & outputfolder.Text, AppWinStyle.NormalFocus)
    End Sub
    ''エンコード開始--------------------------------------------------

    Private Sub FirstEncStrBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirstEncStrBtn.Click
        ''========未入力警告
        If outputfolder.Text = "" Then
            ' An empty output folder stops the run before any control is locked.
            MsgBox(OutputFolderErrFS.Text, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ''========フォルダが実在しないとき警告
        If Dir(outputfolder.Text, FileAttribute.Directory) = "" Then
            ' Dir with the Directory attribute returns an empty string when nothing exists at that
            ' path, so a missing folder is caught here.
            MsgBox(OutputFolderErrFN.Text, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ''========追加されていないとき
        If FileListView.Items.Count = 0 Then
            ' An empty list opens the add dialog instead of encoding, and the user has to press
            ' start again afterwards.
            AddBTN_Click(Nothing, Nothing)
            Exit Sub
        End If

        ' Every codec needs ffmpeg; three of the tabs also need their own encoder executable.
        If CodecTabControl.SelectedTab.Text = "LAME MP3" Then

            ''========ffmpegの場所のチェック
            If Dir(ffmpegTextBox.Text) = "" Or ffmpegTextBox.Text = "" Then
                ' Dir returns empty for a missing file, and the explicit empty-text test reports a
                ' path that was never set.
                MsgBox("ffmpeg.exe not found")
                Exit Sub
            End If
            ''========LAMEの場所のチェック
            If Dir(lameTextBox.Text) = "" Or lameTextBox.Text = "" Then
                MsgBox("lame.exe not found")
                Exit Sub
            End If
        ElseIf CodecTabControl.SelectedTab.Text = "Nero AAC" Then

            ''========ffmpegの場所のチェック
            If Dir(ffmpegTextBox.Text) = "" Or ffmpegTextBox.Text = "" Then
                MsgBox("ffmpeg.exe not found")
                Exit Sub
            End If
            ''========NEROAACENC2の場所のチェック
            If Dir(neroaacencTextBox.Text) = "" Or neroaacencTextBox.Text = "" Then
                MsgBox("neroAacEnc.exe not found")
                Exit Sub
            End If
        ElseIf CodecTabControl.SelectedTab.Text = "Vorbis" Then
            ''========ffmpegの場所のチェック
            If Dir(ffmpegTextBox.Text) = "" Or ffmpegTextBox.Text = "" Then
                MsgBox("ffmpeg.exe not found")
                Exit Sub
            End If
            ''========oggenc2の場所のチェック
            If Dir(oggenc2TextBox.Text) = "" Or oggenc2TextBox.Text = "" Then
                MsgBox("oggenc2.exe not found")
                Exit Sub
            End If
        ElseIf CodecTabControl.SelectedTab.Text = "FFmpeg AC-3" Then

            ''========ffmpegの場所のチェック
            If Dir(ffmpegTextBox.Text) = "" Or ffmpegTextBox.Text = "" Then
                MsgBox("ffmpeg.exe not found")
                Exit Sub
            End If

        ElseIf CodecTabControl.SelectedTab.Text = "FFmpeg MP2" Then

            ''========ffmpegの場所のチェック
            If Dir(ffmpegTextBox.Text) = "" Or ffmpegTextBox.Text = "" Then
                MsgBox("ffmpeg.exe not found")
                Exit Sub
            End If

        End If
        ''==========Normalizeのチェック
        If CodecTabControl.SelectedTab.Text = "LAME MP3" Then
            ''==========Normalizeのチェック
            If LAMEMP3NormalizerCheckBox.Checked = True Then
                ''========normalizeの場所のチェック ?
                If Dir(normalizeTextBox.Text) = "" Or normalizeTextBox.Text = "" Then
                    ' The normalizer path is checked only when the current codec's normalizer box
                    ' is ticked; otherwise it may be empty.
                    MsgBox("normalize.exe not found")
                    Exit Sub
                End If
            End If
        ElseIf CodecTabControl.SelectedTab.Text = "Nero AAC" Then
            ''==========Normalizeのチェック
            If NeroAACNormalizerCheckBox.Checked = True Then
                ''========normalizeの場所のチェック ?
                If Dir(normalizeTextBox.Text) = "" Or normalizeTextBox.Text = "" Then
                    MsgBox("normalize.exe not found")
                    Exit Sub
                End If
            End If
        ElseIf CodecTabControl.SelectedTab.Text = "Vorbis" Then
            ''==========Normalizeのチェック
            If VorbisNormalizerCheckBox.Checked = True Then
                ''========normalizeの場所のチェック ?
                If Dir(normalizeTextBox.Text) = "" Or normalizeTextBox.Text = "" Then
                    MsgBox("normalize.exe not found")
                    Exit Sub
                End If
            End If
        ElseIf CodecTabControl.SelectedTab.Text = "FFmpeg AC-3" Then
            ''==========Normalizeのチェック
            If FFmpegAC3NormalizerCheckBox.Checked = True Then
                ''========normalizeの場所のチェック ?
                If Dir(normalizeTextBox.Text) = "" Or normalizeTextBox.Text = "" Then
                    MsgBox("normalize.exe not found")
                    Exit Sub
                End If
            End If
        ElseIf CodecTabControl.SelectedTab.Text = "FFmpeg MP2" Then
            ''==========Normalizeのチェック
            If FFmpegMP2NormalizerCheckBox.Checked = True Then
                ''========normalizeの場所のチェック ?
                If Dir(normalizeTextBox.Text) = "" Or normalizeTextBox.Text = "" Then
                    MsgBox("normalize.exe not found")
                    Exit Sub
                End If
            End If

        End If
        ''===============Encoding現在

        EncodingValue = 1

        ' Switches to the fourth page of the main tab control (index 3) so progress is visible
        ' during the run.
        TabControl.SelectTab(3)

        EncGroBox.Text = CodecTabControl.SelectedTab.Text
        EncStop.Visible = True
        ' Everything that could change the file list, paths, codec or settings is locked until the
        ' loop below ends.
        FirstEncStrBtn.Enabled = False
        SuspendBTN.Enabled = True
        ResumeBTN.Enabled = False
        ProgramPathGroupBox.Enabled = False
        InitializationGroupBox.Enabled = False
        SaveFolderGroupBox.Enabled = False
        FilenameExtensionLabel.Enabled = False
        NeroAACFilenameExtensionCombo.Enabled = False
        AddBTN.Enabled = False
        RemoveBTN.Enabled = False
        RemoveAllBTN.Enabled = False
        FileListView.Enabled = False
        CodecTabControl.Enabled = False
        EncDef.Enabled = False
        INFORECEIVETEXT.Cursor = System.Windows.Forms.Cursors.Arrow
        Dim fcount As Integer
        For fcount = 0 To FileListView.Items.Count - 1
            ' Each start handler reads its source and target from inputfile and OutPutFileName, so
            ' these must be set before the call; subitem 1 holds the input path and subitem 2 the
            ' output name.
            inputfile.Text = FileListView.Items(fcount).SubItems(1).Text
            OutPutFileName.Text = FileListView.Items(fcount).SubItems(2).Text
            ' Once EncStopValue is 1, the remaining iterations still run but call no handler, so
            ' the rest of the list is skipped.
            If EncStopValue <> 1 Then
                If CodecTabControl.SelectedTab.Text = "LAME MP3" Then
                    LAMEMP3EncodingStartBTN_Click(Nothing, Nothing)
                ElseIf CodecTabControl.SelectedTab.Text = "Nero AAC" Then
                    NeroAACEncodingStartBTN_Click(Nothing, Nothing)
                ElseIf CodecTabControl.SelectedTab.Text = "Vorbis" Then
                    VorbisEncodingStartBTN_Click(Nothing, Nothing)
                ElseIf CodecTabControl.SelectedTab.Text = "FFmpeg AC-3" Then
                    FFmpegAC3EncodingStartBTN_Click(Nothing, Nothing)
                ElseIf CodecTabControl.SelectedTab.Text = "FFmpeg MP2" Then
                    FFmpegMP2EncodingStartBTN_Click(Nothing, Nothing)
                End If
            End If
        Next

        ''============完了
        INFORECEIVETEXT.Cursor = System.Windows.Forms.Cursors.IBeam
        ' Restores the controls locked before the loop, mirroring the earlier block item by item.
        ResumeBTN.Enabled = False
        SuspendBTN.Enabled = False
        FirstEncStrBtn.Enabled = True
        EncStop.Visible = False
        ProgramPathGroupBox.Enabled = True
        InitializationGroupBox.Enabled = True
        SaveFolderGroupBox.Enabled = True
        FilenameExtensionLabel.Enabled = True
        NeroAACFilenameExtensionCombo.Enabled = True
        AddBTN.Enabled = True
        RemoveBTN.Enabled = True
        RemoveAllBTN.Enabled = True
        FileListView.Enabled = True
        CodecTabControl.Enabled = True
        EncDef.Enabled = True
        ' A stopped batch and a finished batch show different messages, both taken from hidden
        ' label text.
        If EncStopValue = 1 Then
            MsgBox(EncodingStop.Text, MsgBoxStyle.OkOnly)
        Else
            MsgBox(EncodingFinish.Text, MsgBoxStyle.OkOnly)
        End If
        EncGroBox.Text = ""
        EncFileName.Text = "-"
        ' Clearing the handles and resetting both flags to 0 is required; a leftover EncStopValue
        ' of 1 would make the next batch skip every file.
        hProcess.Text = ""
        hThread.Text = ""
        EncStopValue = 0
        EncodingValue = 0

    End Sub
    ''プライオリティの変更---------------------------------------------------
    Private Sub CPUPriorityList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CPUPriorityList.SelectedIndexChanged
        ' Indices 0 to 5 map to priority classes from idle up to realtime; any other index, such
        ' as -1 with nothing selected, changes nothing.
        If CPUPriorityList.SelectedIndex = 0 Then
            CommandObservMOD.SetPriority(CommandObservMOD.PriorityClass.IDLE_PRIORITY_CLASS)
        End If
        If CPUPriorityList.SelectedIndex = 1 Then
            CommandObservMOD.SetPriority(CommandObservMOD.PriorityClass.BELOW_NORMAL_PRIORITY_CLASS)
        End If
        If CPUPriorityList.SelectedIndex = 2 Then
            CommandObservMOD.SetPriority(CommandObservMOD.PriorityClass.NORMAL_PRIORITY_CLASS)
        End If
        If CPUPriorityList.SelectedIndex = 3 Then
            CommandObservMOD.SetPriority(CommandObservMOD.PriorityClass.ABOVE_NORMAL_PRIORITY_CLASS)
        End If
        If CPUPriorityList.SelectedIndex = 4 Then
            CommandObservMOD.SetPriority(CommandObservMOD.PriorityClass.HIGH_PRIORITY_CLASS)
        End If
        If CPUPriorityList.SelectedIndex = 5 Then
            CommandObservMOD.SetPriority(CommandObservMOD.PriorityClass.REALTIME_PRIORITY_CLASS)
        End If
    End Sub


    ''リムーブ
    Private Sub RemoveBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveBTN.Click
        On Error Resume Next
        Dim fcount As Integer
        ' Walking from the last item down keeps the indices of unvisited items valid after each
        ' removal; with items 1 and 3 selected, item 3 goes first and item 1 still points to the
        ' same entry.
        For fcount = FileListView.Items.Count - 1 To 0 Step -1
            If FileListView.Items(fcount).Selected = True Then
                FileListView.Items(fcount).Remove()
            End If
        Next
    End Sub
End Class
