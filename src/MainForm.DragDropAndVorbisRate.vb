' Adds dropped media files to FileListView and keeps a Vorbis encoder option string in
' VorbisRSBitrateQ in step with the bitrate-mode controls. A drop is accepted as a copy in
' DragEnter, then DragDrop keeps only paths whose extension is in a fixed list of video and audio
' types and adds one row per file. Each Vorbis handler runs the same three-way branch on
' VorbisBitrateMode.SelectedIndex, so whichever control changes, the string is rebuilt from the
' current values and only the controls for the chosen mode stay enabled. VorbisQScroll and
' VorbisQUpDown mirror each other, with the scroll bar holding the quality times 100.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " File Drag and Drop "
    
    ''' <summary>
    ''' Handles a drop onto the list. Each accepted file adds one row: the file name, then the full
    ''' path, then the name without its extension. Files with any other extension are skipped
    ''' without a message.
    ''' </summary>
    Private Sub FileListView_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FileListView.DragDrop
        ' GetData returns Object, and the assignment narrows it to a string array by late binding.
        ' The array holds the dropped paths in the order the shell supplies them.
        Dim DFiles() As String = e.Data.GetData(DataFormats.FileDrop)
        For tfiles As Integer = 0 To DFiles.Length - 1 Step +1
            ' Each test compares the last 3, 4, 5 or 9 characters with one extension. LCase makes
            ' the test case-insensitive, so "CLIP.MP4" matches ".mp4". The length passed to Right
            ' must equal the length of the extension it is compared with, or that extension can
            ' never match. A path shorter than that length comes back whole from Right and simply
            ' fails the comparison.
            If LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".3gp" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".asf" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".avi" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".flv" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".k3g" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".mkv" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".mov" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".mpg" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 5)) = ".mpeg" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".mp4" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 3)) = ".rm" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".skm" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".wmv" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 3)) = ".tp" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 3)) = ".ts" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".trp" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 5)) = ".m2ts" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".m2v" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".mpv" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".pva" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 5)) = ".rmvb" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".vob" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".vro" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 9)) = ".avi_neo_" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".aac" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".ac3" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".dts" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 5)) = ".flac" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".m4a" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".m4b" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".m4p" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".m4r" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".m4v" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".mp2" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".mp3" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".ogg" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 3)) = ".ra" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".ram" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".wav" Or _
            LCase(Microsoft.VisualBasic.Right(DFiles(tfiles), 4)) = ".wma" Then
                ' InStrRev returns 0 when there is no path separator, so Mid starts at 1 and keeps the
                ' whole string. "C:\Media\clip.mp4" becomes "clip.mp4".
                Dim DFile As String = Microsoft.VisualBasic.Mid(DFiles(tfiles), InStrRev(DFiles(tfiles), IO.Path.DirectorySeparatorChar) + 1)
                ' Left up to the last dot turns "clip.mp4" into "clip" and "my.song.mp3" into
                ' "my.song". The extension test above guarantees a dot after the last path separator,
                ' so the length is never negative. A name that is only an extension, such as
                ' ".mp3", yields an empty string.
                Dim DFNONE As String = Microsoft.VisualBasic.Left(DFile, InStrRev(DFile, ".") - 1)
                ' There is no check for a path already in the list, so dropping the same file
                ' twice gives two rows.
                FileListView.Items.Add(DFile)
                ' The order of the two SubItems.Add calls sets the columns: index 1 is the full
                ' path and index 2 is the bare name. Both calls act on the row just added, found
                ' as the last item.
                FileListView.Items(FileListView.Items.Count - 1).SubItems.Add(DFiles(tfiles))
                ' For "C:\Media\my.song.mp3" this row holds "my.song.mp3", "C:\Media\my.song.mp3"
                ' and "my.song".
                FileListView.Items(FileListView.Items.Count - 1).SubItems.Add(DFNONE)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets the Copy effect only when the drag carries a file list. Otherwise the effect stays at
    ''' None and the drop is refused, so DragDrop runs only for file drops.
    ''' </summary>
    Private Sub FileListView_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FileListView.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

#End Region

#Region " Vorbis Audio Bitrate Modes Event Handles "
    
    ''' <summary>
    ''' Runs when the encoding mode changes. Index 0 is quality mode, 1 is a single bitrate, and 2
    ''' is a bitrate with minimum and maximum. Any other index, such as -1 when nothing is selected,
    ''' leaves both the string and the enabled states as they were.
    ''' </summary>
    Private Sub VorbisBitrateMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VorbisBitrateMode.SelectedIndexChanged
        If VorbisBitrateMode.SelectedIndex = 0 Then
            ' "0.00" always gives two decimals, so 4.5 becomes "4.50", with a point whatever the
            ' regional settings.
            VorbisRSBitrateQ.Text = " --quality " + VorbisQUpDown.Value.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
            ' In quality mode only the quality label, scroll bar, spin box and the lowest and
            ' highest labels are enabled. All bitrate inputs are disabled.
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
            ' The box text is used as typed, with no check. A box showing "192" gives " --bitrate
            ' 192", and an empty box gives " --bitrate " with nothing after it.
            VorbisRSBitrateQ.Text = " --bitrate " & VorbisBitrateBox.Text
            ' In single-bitrate mode only the bitrate box and its label are enabled. The quality
            ' controls and the minimum and maximum inputs are disabled.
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
            ' With the boxes showing "192", "128" and "256", the string becomes " --bitrate 192
            ' --min-bitrate 128 --max-bitrate 256". The three values are passed through as text
            ' and are not compared with one another.
            VorbisRSBitrateQ.Text = " --bitrate " & VorbisBitrateBox.Text & " --min-bitrate " & VorbisMinimumBitrateBox.Text & " --max-bitrate " & VorbisMaximumBitrateBox.Text
            BitrateLabel3.Enabled = True
            VorbisBitrateBox.Enabled = True
            QLabel3.Enabled = False
            VorbisQScroll.Enabled = False
            VorbisQUpDown.Enabled = False
            LowestLabel3.Enabled = False
            HighestLabel3.Enabled = False
            ' This mode alone turns on the minimum and maximum boxes and their labels, as well as
            ' the bitrate box.
            VorbisMinimumBitrateBox.Enabled = True
            VorbisMaximumBitrateBox.Enabled = True
            MinimumLabel.Enabled = True
            MaximumLabel.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs when the user moves the quality scroll bar. The bar works in hundredths of the quality
    ''' value.
    ''' </summary>
    Private Sub VorbisQScroll_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VorbisQScroll.Scroll
        ' A bar value of 450 divided by 100 gives 4.5, which sets the spin box to 4.50. If that
        ' differs from the spin box's current value, its ValueChanged handler runs at once and
        ' writes 450 back to the bar. Setting ScrollBar.Value in code does not raise Scroll, so
        ' the two handlers do not call each other in a loop. A quotient outside the spin box's
        ' Minimum..Maximum makes this assignment throw, because this handler has no error trap.
        VorbisQUpDown.Value = VorbisQScroll.Value / 100
        ' The rebuild is repeated here because ValueChanged fires only when the value actually
        ' changes. Outside quality mode the bar is disabled, so in practice only the first branch
        ' is reached from a scroll.
        If VorbisBitrateMode.SelectedIndex = 0 Then
            VorbisRSBitrateQ.Text = " --quality " + VorbisQUpDown.Value.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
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
    ''' Runs whenever the spin box value changes, whether the user typed it, used the arrows, or the
    ''' scroll handler set it.
    ''' </summary>
    Private Sub VorbisQUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VorbisQUpDown.ValueChanged
        ' With this in place, a statement that raises an error is skipped and execution goes on
        ' with the next one. For example, if the value times 100 falls outside the scroll bar's
        ' Minimum..Maximum, the bar keeps its old position but the string below is still rebuilt.
        On Error Resume Next
        ' The Decimal product is converted to Integer for the bar, so 4.5 gives 450. A value with
        ' more than two decimals is rounded by that conversion, so the bar can only hold
        ' hundredths.
        VorbisQScroll.Value = VorbisQUpDown.Value * 100
        If VorbisBitrateMode.SelectedIndex = 0 Then
            ' Here & joins the strings where the other handlers use +. With two string operands
            ' both produce the same text.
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
            ' Reached when the spin box value is changed in code while single-bitrate mode is
            ' selected. The quality value is then not used in the string.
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
    ''' Runs when an entry is picked from the bitrate list. It rebuilds the string so that a new
    ''' bitrate shows up in modes 1 and 2.
    ''' </summary>
    Private Sub VorbisBitrateBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VorbisBitrateBox.SelectedIndexChanged
        If VorbisBitrateMode.SelectedIndex = 0 Then
            VorbisRSBitrateQ.Text = " --quality " + VorbisQUpDown.Value.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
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
            ' In single-bitrate mode only this box's text goes into the string. Picking an item
            ' from the list changes the text, so this handler and the TextChanged handler below
            ' can both run for the same pick and produce the same string.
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
    ''' Covers a bitrate typed into the box rather than picked from its list. The string is rebuilt
    ''' on every keystroke, so partial input such as "1" then "19" appears in it briefly.
    ''' </summary>
    Private Sub VorbisBitrateBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VorbisBitrateBox.TextChanged
        If VorbisBitrateMode.SelectedIndex = 0 Then
            VorbisRSBitrateQ.Text = " --quality " + VorbisQUpDown.Value.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
            BitrateLabel3.Enabled = False
            ' In quality mode this handler disables the very box whose text change raised it.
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
    ''' Runs when an entry is picked from the minimum list. The minimum value appears in the string
    ''' only in mode 2.
    ''' </summary>
    Private Sub VorbisMinimumBitrateBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VorbisMinimumBitrateBox.SelectedIndexChanged
        If VorbisBitrateMode.SelectedIndex = 0 Then
            VorbisRSBitrateQ.Text = " --quality " + VorbisQUpDown.Value.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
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
    ''' Covers a minimum typed into the box. In modes 0 and 1 the minimum box is disabled by these
    ''' branches, so the change only matters once mode 2 is selected.
    ''' </summary>
    Private Sub VorbisMinimumBitrateBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VorbisMinimumBitrateBox.TextChanged
        If VorbisBitrateMode.SelectedIndex = 0 Then
            VorbisRSBitrateQ.Text = " --quality " + VorbisQUpDown.Value.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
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
            ' Uses the current text of all three bitrate boxes, so whichever of them changed last,
            ' the string always reflects all three.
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
    ''' Runs when an entry is picked from the maximum list. Like the other handlers, it rebuilds the
    ''' string and enabled states from the current mode rather than from the changed control alone.
    ''' </summary>
    Private Sub VorbisMaximumBitrateBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VorbisMaximumBitrateBox.SelectedIndexChanged
        If VorbisBitrateMode.SelectedIndex = 0 Then
            VorbisRSBitrateQ.Text = " --quality " + VorbisQUpDown.Value.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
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
            ' Gives the same string shape as the other mode-2 branches, with the new maximum after
            ' --max-bitrate.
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

#End Region

End Class
