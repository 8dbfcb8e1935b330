' Persists the main form's encoder options, tool paths and window bounds in My.Settings when the
' form closes, and puts them back when it loads. RzX, RzY, RzWidth and RzHeight are shared fields:
' the move and resize handlers fill them only while the window is in its normal state, and the
' close handler saves them. EncodingValue is another shared flag: Load clears it, and FormClosing
' refuses to close while it is 1. The NeroAAC quality handler keeps the scroll bar in step with
' the numeric box and builds the rate switch for the neroAacEnc command line from the chosen
' bitrate mode. The three browse handlers share one open-file dialog and copy a chosen executable
' path into the matching text box.
Imports System.IO
Imports System.Drawing.Text

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


    '=======================================保存设置-主窗口=======================================
    Private Sub MainForm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The saved bounds come from the Rz fields, not from Me.Location or Me.Size. A form closed
        ' while maximized therefore keeps its last normal-state position and size, not the
        ' full-screen bounds.
        My.Settings.MainX = RzX
        My.Settings.MainY = RzY
        My.Settings.MainWidth = RzWidth
        My.Settings.MainHeight = RzHeight
        My.Settings.MainWindowState = WindowState
        ' Combo boxes are stored by SelectedIndex, and free-text boxes by Text. Load restores each
        ' one the same way, so a combo whose list order changes would map a saved index to a
        ' different entry.
        My.Settings.NeroAACAACProfileCombo = NeroAACAACProfileCombo.SelectedIndex
        My.Settings.NeroAACBitrateMode = NeroAACBitrateMode.SelectedIndex
        My.Settings.NeroAACBitrateBox = NeroAACBitrateBox.Text
        My.Settings.NeroAACQScroll = NeroAACQScroll.Value
        My.Settings.NeroAACQUpDown = NeroAACQUpDown.Value
        My.Settings.NeroAACFilenameExtensionCombo = NeroAACFilenameExtensionCombo.SelectedIndex
        My.Settings.NeroAACChRadio1 = NeroAACChRadio1.Checked
        My.Settings.NeroAACChRadio2 = NeroAACChRadio2.Checked
        My.Settings.NeroAACChRadio3 = NeroAACChRadio3.Checked
        My.Settings.NeroAACChRadio4 = NeroAACChRadio4.Checked
        My.Settings.NeroAACSamplerateCombo = NeroAACSamplerateCombo.Text
        My.Settings.NeroAACSamplerateCheck = NeroAACSamplerateCheck.Checked
        My.Settings.CPUPriorityList = CPUPriorityList.SelectedIndex
        My.Settings.outputfolder = outputfolder.Text
        My.Settings.LAMEMP3BitrateMode = LAMEMP3BitrateMode.SelectedIndex
        My.Settings.LAMEMP3BitrateBox = LAMEMP3BitrateBox.Text
        My.Settings.LAMEMP3QScroll = LAMEMP3QScroll.Value
        My.Settings.LAMEMP3QUpDown = LAMEMP3QUpDown.Value
        My.Settings.LAMEMP3AudioModeCombo = LAMEMP3AudioModeCombo.SelectedIndex
        My.Settings.LAMEMP3SamplerateCombo = LAMEMP3SamplerateCombo.Text
        My.Settings.LAMEMP3SamplerateCheck = LAMEMP3SamplerateCheck.Checked
        My.Settings.VorbisBitrateMode = VorbisBitrateMode.SelectedIndex
        My.Settings.VorbisQScroll = VorbisQScroll.Value
        My.Settings.VorbisQUpDown = VorbisQUpDown.Value
        My.Settings.VorbisBitrateBox = VorbisBitrateBox.Text
        My.Settings.VorbisMinimumBitrateBox = VorbisMinimumBitrateBox.Text
        My.Settings.VorbisMaximumBitrateBox = VorbisMaximumBitrateBox.Text
        My.Settings.VorbisChRadio1 = VorbisChRadio1.Checked
        My.Settings.VorbisChRadio2 = VorbisChRadio2.Checked
        My.Settings.VorbisChRadio3 = VorbisChRadio3.Checked
        My.Settings.VorbisChRadio4 = VorbisChRadio4.Checked
        My.Settings.VorbisSamplerateCombo = VorbisSamplerateCombo.Text
        My.Settings.VorbisSamplerateCheck = VorbisSamplerateCheck.Checked
        My.Settings.FFmpegAC3BitrateBox = FFmpegAC3BitrateBox.Text
        My.Settings.FFmpegAC3ChRadio1 = FFmpegAC3ChRadio1.Checked
        My.Settings.FFmpegAC3ChRadio2 = FFmpegAC3ChRadio2.Checked
        My.Settings.FFmpegAC3ChRadio3 = FFmpegAC3ChRadio3.Checked
        My.Settings.FFmpegAC3ChRadio4 = FFmpegAC3ChRadio4.Checked
        My.Settings.FFmpegAC3SamplerateCombo = FFmpegAC3SamplerateCombo.Text
        My.Settings.FFmpegAC3SamplerateCheck = FFmpegAC3SamplerateCheck.Checked
        My.Settings.FFmpegMP2BitrateBox = FFmpegMP2BitrateBox.Text
        My.Settings.FFmpegMP2ChRadio1 = FFmpegMP2ChRadio1.Checked
        My.Settings.FFmpegMP2ChRadio2 = FFmpegMP2ChRadio2.Checked
        My.Settings.FFmpegMP2SamplerateCombo = FFmpegMP2SamplerateCombo.Text
        My.Settings.FFmpegMP2SamplerateCheck = FFmpegMP2SamplerateCheck.Checked
        My.Settings.FFmpegAC3NormalizerCheckBox = FFmpegAC3NormalizerCheckBox.Checked
        My.Settings.FFmpegMP2NormalizerCheckBox = FFmpegMP2NormalizerCheckBox.Checked
        My.Settings.LAMEMP3NormalizerCheckBox = LAMEMP3NormalizerCheckBox.Checked
        My.Settings.NeroAACNormalizerCheckBox = NeroAACNormalizerCheckBox.Checked
        My.Settings.VorbisNormalizerCheckBox = VorbisNormalizerCheckBox.Checked
        My.Settings.FFmpegAC3NormalizerUpDown = FFmpegAC3NormalizerUpDown.Value
        My.Settings.FFmpegMP2NormalizerUpDown = FFmpegMP2NormalizerUpDown.Value
        My.Settings.LAMEMP3NormalizerUpDown = LAMEMP3NormalizerUpDown.Value
        My.Settings.NeroAACNormalizerUpDown = NeroAACNormalizerUpDown.Value
        My.Settings.VorbisNormalizerUpDown = VorbisNormalizerUpDown.Value
        ' The language is stored by its display text, not by index. Load restores it by assigning
        ' Text.
        My.Settings.LanguageCombo = LanguageCombo.Text
        My.Settings.FileListViewC0Width = FileListView.Columns(0).Width
        My.Settings.CodecTabControlST = CodecTabControl.SelectedIndex
        My.Settings.ffmpegTextBox = ffmpegTextBox.Text
        My.Settings.lameTextBox = lameTextBox.Text
        My.Settings.neroaacencTextBox = neroaacencTextBox.Text
        My.Settings.neroaacdecTextBox = neroaacdecTextBox.Text
        My.Settings.neroaactagTextBox = neroaactagTextBox.Text
        My.Settings.oggenc2TextBox = oggenc2TextBox.Text
        My.Settings.normalizeTextBox = normalizeTextBox.Text

        ' Save is needed here; without it, every assignment above would be lost when the process
        ' exits.
        My.Settings.Save()
    End Sub

    '=======================================载入窗口=======================================
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Creates a DalreTix folder under the user's temp directory if it is missing.
        If My.Computer.FileSystem.DirectoryExists(Environ("temp") & "\DalreTix") = False Then
            My.Computer.FileSystem.CreateDirectory(Environ("temp") & "\DalreTix")
        End If
        VerInfoL.Text = "DalreTix v" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision & " - Unicode"
        ' Calls the language button's Click handler directly, with Nothing as sender and event
        ' args, so it runs once at startup without a user click.
        LanBTN_Click(Nothing, Nothing)
        Dim EXEFullName As String, ToolsPath As String, i As Integer
        EXEFullName = Reflection.Assembly.GetExecutingAssembly.Location
        ' InStrRev is 1-based and Substring takes a length, so the trailing backslash is kept.
        ' "C:\App\DalreTix.exe" gives i = 7 and ToolsPath "C:\App\", which is why the defaults
        ' below add "tools\..." with no leading separator.
        i = InStrRev(EXEFullName, "\")
        ToolsPath = EXEFullName.Substring(0, i)

        ' The settings are restored in the same order Close saved them. Any control whose change
        ' handler reacts to the new value will run that handler as the value is set.
        NeroAACAACProfileCombo.SelectedIndex = My.Settings.NeroAACAACProfileCombo
        NeroAACBitrateMode.SelectedIndex = My.Settings.NeroAACBitrateMode
        NeroAACBitrateBox.Text = My.Settings.NeroAACBitrateBox
        NeroAACQScroll.Value = My.Settings.NeroAACQScroll
        NeroAACQUpDown.Value = My.Settings.NeroAACQUpDown
        NeroAACFilenameExtensionCombo.SelectedIndex = My.Settings.NeroAACFilenameExtensionCombo
        NeroAACChRadio1.Checked = My.Settings.NeroAACChRadio1
        NeroAACChRadio2.Checked = My.Settings.NeroAACChRadio2
        NeroAACChRadio3.Checked = My.Settings.NeroAACChRadio3
        NeroAACChRadio4.Checked = My.Settings.NeroAACChRadio4
        NeroAACSamplerateCombo.Text = My.Settings.NeroAACSamplerateCombo
        NeroAACSamplerateCheck.Checked = My.Settings.NeroAACSamplerateCheck
        CPUPriorityList.SelectedIndex = My.Settings.CPUPriorityList
        outputfolder.Text = My.Settings.outputfolder
        LAMEMP3BitrateMode.SelectedIndex = My.Settings.LAMEMP3BitrateMode
        LAMEMP3BitrateBox.Text = My.Settings.LAMEMP3BitrateBox
        LAMEMP3QScroll.Value = My.Settings.LAMEMP3QScroll
        LAMEMP3QUpDown.Value = My.Settings.LAMEMP3QUpDown
        LAMEMP3AudioModeCombo.SelectedIndex = My.Settings.LAMEMP3AudioModeCombo
        LAMEMP3SamplerateCombo.Text = My.Settings.LAMEMP3SamplerateCombo
        LAMEMP3SamplerateCheck.Checked = My.Settings.LAMEMP3SamplerateCheck
        VorbisBitrateMode.SelectedIndex = My.Settings.VorbisBitrateMode
        VorbisQScroll.Value = My.Settings.VorbisQScroll
        VorbisQUpDown.Value = My.Settings.VorbisQUpDown
        VorbisBitrateBox.Text = My.Settings.VorbisBitrateBox
        VorbisMinimumBitrateBox.Text = My.Settings.VorbisMinimumBitrateBox
        VorbisMaximumBitrateBox.Text = My.Settings.VorbisMaximumBitrateBox
        VorbisChRadio1.Checked = My.Settings.VorbisChRadio1
        VorbisChRadio2.Checked = My.Settings.VorbisChRadio2
        VorbisChRadio3.Checked = My.Settings.VorbisChRadio3
        VorbisChRadio4.Checked = My.Settings.VorbisChRadio4
        VorbisSamplerateCombo.Text = My.Settings.VorbisSamplerateCombo
        VorbisSamplerateCheck.Checked = My.Settings.VorbisSamplerateCheck
        FFmpegAC3BitrateBox.Text = My.Settings.FFmpegAC3BitrateBox
        FFmpegAC3ChRadio1.Checked = My.Settings.FFmpegAC3ChRadio1
        FFmpegAC3ChRadio2.Checked = My.Settings.FFmpegAC3ChRadio2
        FFmpegAC3ChRadio3.Checked = My.Settings.FFmpegAC3ChRadio3
        FFmpegAC3ChRadio4.Checked = My.Settings.FFmpegAC3ChRadio4
        FFmpegAC3SamplerateCombo.Text = My.Settings.FFmpegAC3SamplerateCombo
        FFmpegAC3SamplerateCheck.Checked = My.Settings.FFmpegAC3SamplerateCheck
        FFmpegMP2BitrateBox.Text = My.Settings.FFmpegMP2BitrateBox
        FFmpegMP2ChRadio1.Checked = My.Settings.FFmpegMP2ChRadio1
        FFmpegMP2ChRadio2.Checked = My.Settings.FFmpegMP2ChRadio2
        FFmpegMP2SamplerateCombo.Text = My.Settings.FFmpegMP2SamplerateCombo
        FFmpegMP2SamplerateCheck.Checked = My.Settings.FFmpegMP2SamplerateCheck
        FFmpegAC3NormalizerCheckBox.Checked = My.Settings.FFmpegAC3NormalizerCheckBox
        FFmpegMP2NormalizerCheckBox.Checked = My.Settings.FFmpegMP2NormalizerCheckBox
        LAMEMP3NormalizerCheckBox.Checked = My.Settings.LAMEMP3NormalizerCheckBox
        NeroAACNormalizerCheckBox.Checked = My.Settings.NeroAACNormalizerCheckBox
        VorbisNormalizerCheckBox.Checked = My.Settings.VorbisNormalizerCheckBox
        FFmpegAC3NormalizerUpDown.Value = My.Settings.FFmpegAC3NormalizerUpDown
        FFmpegMP2NormalizerUpDown.Value = My.Settings.FFmpegMP2NormalizerUpDown
        LAMEMP3NormalizerUpDown.Value = My.Settings.LAMEMP3NormalizerUpDown
        NeroAACNormalizerUpDown.Value = My.Settings.NeroAACNormalizerUpDown
        VorbisNormalizerUpDown.Value = My.Settings.VorbisNormalizerUpDown

        LanguageCombo.Text = My.Settings.LanguageCombo
        ' On a first run, or after saving an empty language, the combo falls back to its first
        ' entry instead of staying blank.
        If LanguageCombo.Text = "" Then LanguageCombo.SelectedIndex = 0

        FileListView.Columns(0).Width = My.Settings.FileListViewC0Width
        CodecTabControl.SelectedIndex = My.Settings.CodecTabControlST

        ' A path saved as empty means no path has been chosen yet. It is replaced by a default
        ' under a "tools" folder beside the executable. The next close saves that default, so this
        ' branch is taken only until a path has been stored.
        If My.Settings.ffmpegTextBox = "" Then
            ffmpegTextBox.Text = ToolsPath & "tools\ffmpeg.exe"
        Else
            ffmpegTextBox.Text = My.Settings.ffmpegTextBox
        End If

        If My.Settings.lameTextBox = "" Then
            lameTextBox.Text = ToolsPath & "tools\lame.exe"
        Else
            lameTextBox.Text = My.Settings.lameTextBox
        End If

        If My.Settings.neroaacencTextBox = "" Then
            neroaacencTextBox.Text = ToolsPath & "tools\neroAacEnc.exe"
        Else
            neroaacencTextBox.Text = My.Settings.neroaacencTextBox
        End If

        If My.Settings.neroaacdecTextBox = "" Then
            neroaacdecTextBox.Text = ToolsPath & "tools\neroAacDec.exe"
        Else
            neroaacdecTextBox.Text = My.Settings.neroaacdecTextBox
        End If

        If My.Settings.neroaactagTextBox = "" Then
            neroaactagTextBox.Text = ToolsPath & "tools\neroAacTag.exe"
        Else
            neroaactagTextBox.Text = My.Settings.neroaactagTextBox
        End If

        If My.Settings.oggenc2TextBox = "" Then
            oggenc2TextBox.Text = ToolsPath & "tools\oggenc2.exe"
        Else
            oggenc2TextBox.Text = My.Settings.oggenc2TextBox
        End If

        If My.Settings.normalizeTextBox = "" Then
            normalizeTextBox.Text = ToolsPath & "tools\normalize.exe"
        Else
            normalizeTextBox.Text = My.Settings.normalizeTextBox
        End If

        ' A WinForms ScrollBar can only be dragged up to Maximum - LargeChange + 1. Adding
        ' LargeChange - 1 makes 100 the highest value the user can reach. With LargeChange 10,
        ' Maximum becomes 109 and the thumb stops at 100, which the quality box maps to 1.00.
        NeroAACQScroll.Maximum = 100 + NeroAACQScroll.LargeChange - 1
        ' The same adjustment applies here: the user can scroll up to 900, whatever LargeChange
        ' is.
        LAMEMP3QScroll.Maximum = 900 + LAMEMP3QScroll.LargeChange - 1
        ' The same adjustment applies here: the user can scroll up to 1000.
        VorbisQScroll.Maximum = 1000 + VorbisQScroll.LargeChange - 1
        ' Clears the encoding flag that FormClosing checks, so a freshly loaded form can be
        ' closed.
        EncodingValue = 0
        ' The position settings are compared with the empty string and then passed to Point. If
        ' either one is empty, the designer's start location is kept.
        If My.Settings.MainX <> "" And My.Settings.MainY <> "" Then
            Me.Location = New System.Drawing.Point(My.Settings.MainX, My.Settings.MainY)
        End If

        ' The same rule applies to the size: both values must be present, or the designer size
        ' stays.
        If My.Settings.MainWidth <> "" And My.Settings.MainHeight <> "" Then
            Me.Size = New System.Drawing.Size(My.Settings.MainWidth, My.Settings.MainHeight)
        End If

        If My.Settings.MainWindowState <> "" Then
            ' A minimized state saved at close is restored as Normal, so the window does not
            ' reopen as a taskbar button only. Maximized and Normal are restored as they were
            ' saved.
            If My.Settings.MainWindowState = System.Windows.Forms.FormWindowState.Minimized Then
                Me.WindowState = System.Windows.Forms.FormWindowState.Normal
            Else
                Me.WindowState = My.Settings.MainWindowState
            End If
        End If
    End Sub

    '=======================================主窗口退出事件=======================================
    Private Sub MainForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' While EncodingValue is 1, closing is cancelled after showing the text of the ExitMsg
        ' control. FormClosed then never runs, so settings are not saved either. Any other value
        ' lets the form close.
        If EncodingValue = 1 Then
            MsgBox(ExitMsg.Text)
            e.Cancel = True
        End If
    End Sub

    '=======================================主窗口移动事件=======================================
    Private Sub MainForm_LocationChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        ' Only a normal-state window updates RzX and RzY. Minimizing moves the form off-screen and
        ' maximizing moves it to the corner, and skipping those states keeps the restore position
        ' that FormClosed saves.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Normal Then
            RzX = Me.Location.X
            RzY = Me.Location.Y
        End If
    End Sub

    '=======================================主窗口大小改变事件=======================================
    Private Sub MainForm_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' The guard works as in the move handler: only normal-state sizes are recorded, so
        ' maximizing or minimizing does not overwrite the size saved on close.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Normal Then
            RzWidth = Me.Size.Width
            RzHeight = Me.Size.Height
        End If
    End Sub

    '=======================================NeroAAC质量值与数据同步=======================================
    Private Sub NeroAACQUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeroAACQUpDown.ValueChanged
        ' The numeric box holds quality as a fraction, and the scroll bar holds it as hundredths.
        ' A box value of 0.45 sets the scroll bar to 45, and 1.00 sets it to 100, which is the
        ' reachable maximum that Load sets.
        NeroAACQScroll.Value = NeroAACQUpDown.Value * 100
        ' Each branch rebuilds the rate switch for the neroAacEnc command line and enables only
        ' the controls that apply. The leading space lets the text be appended straight after
        ' earlier arguments. If no mode is selected (index -1), neither the text nor the control
        ' states change.
        If NeroAACBitrateMode.SelectedIndex = 0 Then
            ' Index 0 gives -br. The box holds kilobits, and appending "000" turns it into bits
            ' per second: "128" becomes " -br 128000".
            NeroAACRSBitrateQ.Text = " -br " & NeroAACBitrateBox.Text & "000"
            BitrateLabel.Enabled = True
            NeroAACBitrateBox.Enabled = True
            QLabel.Enabled = False
            NeroAACQScroll.Enabled = False
            NeroAACQUpDown.Enabled = False
            LowestLabel.Enabled = False
            HighestLabel.Enabled = False
        ElseIf NeroAACBitrateMode.SelectedIndex = 1 Then
            ' Index 1 gives -cbr and uses the same kilobit-to-bit conversion as index 0. For
            ' example, "96" becomes " -cbr 96000".
            NeroAACRSBitrateQ.Text = " -cbr " & NeroAACBitrateBox.Text & "000"
            BitrateLabel.Enabled = True
            NeroAACBitrateBox.Enabled = True
            QLabel.Enabled = False
            NeroAACQScroll.Enabled = False
            NeroAACQUpDown.Enabled = False
            LowestLabel.Enabled = False
            HighestLabel.Enabled = False
        ElseIf NeroAACBitrateMode.SelectedIndex = 2 Then
            ' Index 2 gives -q with two decimals. The invariant culture keeps the decimal
            ' separator a dot even on locales that use a comma, so 0.5 always becomes " -q 0.50".
            NeroAACRSBitrateQ.Text = " -q " & NeroAACQUpDown.Value.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
            BitrateLabel.Enabled = False
            NeroAACBitrateBox.Enabled = False
            QLabel.Enabled = True
            NeroAACQScroll.Enabled = True
            NeroAACQUpDown.Enabled = True
            LowestLabel.Enabled = True
            HighestLabel.Enabled = True
        End If
    End Sub

    '=======================================用户指定neroAacEnc路径=======================================
    Private Sub oneroaacencBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oneroaacencBTN.Click
        ' The dialog is shared by the three browse buttons. Clearing FileName first means that a
        ' cancelled dialog leaves it empty, instead of returning the path from an earlier pick.
        ' Resetting Filter each time replaces the filter set by whichever button ran last.
        OpenComponentDialog1.FileName = ""
        OpenComponentDialog1.Filter = "neroAacEnc File|*.exe"
        OpenComponentDialog1.ShowDialog()
        ' An empty name means the user cancelled, so the current path in the text box stays as it
        ' was.
        If OpenComponentDialog1.FileName <> "" Then
            neroaacencTextBox.Text = OpenComponentDialog1.FileName
        Else
            Exit Sub
        End If
    End Sub

    '=======================================用户指定neroAacDec路径=======================================
    Private Sub oneroaacdecBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oneroaacdecBTN.Click
        ' This button follows the same steps as the neroAacEnc button: clear the shared dialog's
        ' name, set its filter, and copy the path only if one was chosen.
        OpenComponentDialog1.FileName = ""
        OpenComponentDialog1.Filter = "neroAacDec File|*.exe"
        OpenComponentDialog1.ShowDialog()
        If OpenComponentDialog1.FileName <> "" Then
            neroaacdecTextBox.Text = OpenComponentDialog1.FileName
        Else
            Exit Sub
        End If
    End Sub

    '=======================================用户指定neroAacTag路径=======================================
    Private Sub oneroaactagBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oneroaactagBTN.Click
        ' This button uses the same shared-dialog steps for the neroAacTag path. A cancelled
        ' dialog leaves neroaactagTextBox unchanged.
        OpenComponentDialog1.FileName = ""
        OpenComponentDialog1.Filter = "neroAacTag File|*.exe"
        OpenComponentDialog1.ShowDialog()
        If OpenComponentDialog1.FileName <> "" Then
            neroaactagTextBox.Text = OpenComponentDialog1.FileName
        Else
            Exit Sub
        End If
    End Sub

End Class
