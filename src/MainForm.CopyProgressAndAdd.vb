' Handles four parts of the main form: file-copy progress, adding media files to the list, picking
' an output folder, and the Nero AAC quality slider. CopyProgress is a callback invoked repeatedly
' during a copy. It updates a progress bar and label, then returns a cancel or continue code
' depending on the shared CopyCancel field. The add button appends one list row per chosen file.
' The slider handler keeps the quality box in step and rebuilds the encoder argument text from the
' selected bitrate mode.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private WithEvents cm As COMMANDFORM

    ''' <summary>
    ''' Only totalFileSize, totalBytesTransferred and CopyCancel affect the display and the return
    ''' value.
    ''' </summary>
    Private Function CopyProgress(ByVal totalFileSize As Long, ByVal totalBytesTransferred As Long, ByVal streamSize As Long, _
                                  ByVal streamBytesTransferred As Long, ByVal dwStreamNumber As Integer, _
                                  ByVal dwCallbackReason As Integer, ByVal hSourceFile As Integer, _
                                  ByVal hDestinationFile As Integer, ByVal lpData As Integer) As Integer
        ' The percentage is bytes done over total times 100, rounded. For example, 512 of 2048
        ' bytes gives 25. An empty file has no percentage to show.
        If totalFileSize > 0 Then
            FilePB.Value = Convert.ToInt32((totalBytesTransferred / totalFileSize) * 100)

            FileL.Text = Format(totalBytesTransferred, "#,###") & " Bytes / " & Format(totalFileSize, "#,###") & " Bytes (" & Convert.ToInt32((totalBytesTransferred / totalFileSize) * 100) & "%)"
        End If
        ' Pending form events are processed here, including any that set CopyCancel, so the flag
        ' below sees them during a long copy.
        Application.DoEvents()
        ' Once CopyCancel is set the copy is asked to stop. Otherwise it goes on.
        If CopyCancel = True Then
            Return PROGRESS_CANCEL
        Else
            Return PROGRESS_CONTINUE
        End If
    End Function

    Private Sub AddBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddBTN.Click
        OpenFileDialog1.FileName = ""
        ' Each entry is a description and a pattern list joined by "|". The first entry, the
        ' combined video and audio list, is selected by default.
        OpenFileDialog1.Filter = OFDFilterSupport.Text + "|*.3gp;*.asf;*.avi;*.flv;*.k3g;*.mkv;*.mov;*.mpg;*.mpeg;*.mp4;*.rm;*.skm;*.wmv;*.tp;*.ts;*.trp;*.m2ts;*.m2v;*.mpv;*.pva;*.rmvb;*.vob;*.vro;*.avi_NEO_;*.aac;*.ac3;*.dts;*.flac;*.m4a;*.m4b;*.m4p;*.m4r;*.m4v;*.mp2;*.mp3;*.ogg;*.ra;*.ram;*.wav;*.wma;|" + _
                                   OFDFilterVideo.Text + "|*.3gp;*.asf;*.avi;*.flv;*.k3g;*.mkv;*.mov;*.mpg;*.mpeg;*.mp4;*.rm;*.skm;*.wmv;*.tp;*.ts;*.trp;*.m2ts;*.m2v;*.mpv;*.pva;*.rmvb;*.vob;*.vro;*.avi_NEO_;|" + _
                                   OFDFilterAudio.Text + "|*.3gp;*.aac;*.ac3;*.dts;*.flac;*.k3g;*.m4a;*.m4b;*.m4p;*.m4r;*.m4v;*.mp2;*.mp3;*.mp4;*.ogg;*.ra;*.ram;*.skm;*.wav;*.wma;|" + _
                                   OFDFilterAll.Text + "|*.*"
        ' With several files picked, FileNames holds every path.
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.ShowDialog()
        Dim o As Object
        ' An empty FileName means no file was picked, so nothing is added. FileNames is read only
        ' then: under Mono it throws after a cancelled pick.
        If OpenFileDialog1.FileName <> "" Then
            o = OpenFileDialog1.FileNames
            Dim i As Integer
            Dim filename As String
            Dim basename As String
            For i = 0 To UBound(o)
                ' Everything after the last path separator is the file name.
                filename = Mid(o(i), InStrRev(o(i), IO.Path.DirectorySeparatorChar) + 1)
                ' Only the last extension is removed, so "clip.part.mp4" gives "clip.part". A name
                ' with no dot is kept whole.
                If InStrRev(filename, ".") = 0 Then basename = filename Else basename = Strings.Left(filename, InStrRev(filename, ".") - 1)
                ' Each row holds three columns: the file name, the full path and the base name.
                ' Picking the same file twice adds two rows.
                FileListView.Items.Add(filename)
                ' Count - 1 is the row just added, so the sub-items attach to it.
                FileListView.Items(FileListView.Items.Count - 1).SubItems.Add(o(i))
                FileListView.Items(FileListView.Items.Count - 1).SubItems.Add(basename)
            Next
        End If

    End Sub

    Private Sub BrowseFolderBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseFolderBTN.Click
        FolderBrowserDialog1.ShowDialog()
        ' An empty path leaves the existing output folder text unchanged.
        If FolderBrowserDialog1.SelectedPath <> "" Then
            outputfolder.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub


    Private Sub NeroAACQScroll_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles NeroAACQScroll.Scroll
        ' The scroll value is in hundredths, so 45 gives a quality of 0.45.
        NeroAACQUpDown.Value = NeroAACQScroll.Value / 100
        If NeroAACBitrateMode.SelectedIndex = 0 Then
            ' The bitrate box is read as thousands, so "128" yields " -br 128000". Mode 1 below
            ' builds the same text but with -cbr.
            NeroAACRSBitrateQ.Text = " -br " + NeroAACBitrateBox.Text + "000"
            BitrateLabel.Enabled = True
            NeroAACBitrateBox.Enabled = True
            QLabel.Enabled = False
            NeroAACQScroll.Enabled = False
            NeroAACQUpDown.Enabled = False
            LowestLabel.Enabled = False
            HighestLabel.Enabled = False
        ElseIf NeroAACBitrateMode.SelectedIndex = 1 Then
            NeroAACRSBitrateQ.Text = " -cbr " + NeroAACBitrateBox.Text + "000"
            BitrateLabel.Enabled = True
            NeroAACBitrateBox.Enabled = True
            QLabel.Enabled = False
            NeroAACQScroll.Enabled = False
            NeroAACQUpDown.Enabled = False
            LowestLabel.Enabled = False
            HighestLabel.Enabled = False
        ElseIf NeroAACBitrateMode.SelectedIndex = 2 Then
            ' Invariant culture keeps "." as the decimal mark in every locale, so 0.45 gives " -q
            ' 0.45".
            NeroAACRSBitrateQ.Text = " -q " + NeroAACQUpDown.Value.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
            ' In quality mode the bitrate controls are disabled and the quality controls enabled,
            ' the reverse of the two bitrate modes.
            BitrateLabel.Enabled = False
            NeroAACBitrateBox.Enabled = False
            QLabel.Enabled = True
            NeroAACQScroll.Enabled = True
            NeroAACQUpDown.Enabled = True
            LowestLabel.Enabled = True
            HighestLabel.Enabled = True
        End If
    End Sub


End Class
