Partial Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.FirstEncStrBtn = New System.Windows.Forms.Button
        Me.EncStop = New System.Windows.Forms.Button
        Me.FileListView = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.AddBTN = New System.Windows.Forms.Button
        Me.RemoveBTN = New System.Windows.Forms.Button
        Me.RemoveAllBTN = New System.Windows.Forms.Button
        Me.SaveFolderGroupBox = New System.Windows.Forms.GroupBox
        Me.outputfolder = New System.Windows.Forms.TextBox
        Me.BrowseFolderBTN = New System.Windows.Forms.Button
        Me.OpenFolderBTN = New System.Windows.Forms.Button
        Me.CodecTabControl = New System.Windows.Forms.TabControl
        Me.LAME_MP3_TAB = New System.Windows.Forms.TabPage
        Me.Nero_AAC_TAB = New System.Windows.Forms.TabPage
        Me.Vorbis_TAB = New System.Windows.Forms.TabPage
        Me.FFmpeg_AC3_TAB = New System.Windows.Forms.TabPage
        Me.FFmpeg_MP2_TAB = New System.Windows.Forms.TabPage
        Me.BitrateModeLabel2 = New System.Windows.Forms.Label
        Me.LAMEMP3BitrateMode = New System.Windows.Forms.ComboBox
        Me.BitrateLabel2 = New System.Windows.Forms.Label
        Me.LAMEMP3BitrateBox = New System.Windows.Forms.ComboBox
        Me.QLabel2 = New System.Windows.Forms.Label
        Me.LAMEMP3QUpDown = New System.Windows.Forms.NumericUpDown
        Me.LAMEMP3QScroll = New System.Windows.Forms.HScrollBar
        Me.HighestLabel2 = New System.Windows.Forms.Label
        Me.LowestLabel2 = New System.Windows.Forms.Label
        Me.AudioModeLabel = New System.Windows.Forms.Label
        Me.LAMEMP3AudioModeCombo = New System.Windows.Forms.ComboBox
        Me.SamplerateLabel2 = New System.Windows.Forms.Label
        Me.LAMEMP3SamplerateCombo = New System.Windows.Forms.ComboBox
        Me.LAMEMP3SamplerateCheck = New System.Windows.Forms.CheckBox
        Me.LAMEMP3NormalizerCheckBox = New System.Windows.Forms.CheckBox
        Me.NormalizerLabel2 = New System.Windows.Forms.Label
        Me.LAMEMP3NormalizerUpDown = New System.Windows.Forms.NumericUpDown
        Me.LAMEMP3ReSultValue = New System.Windows.Forms.TextBox
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.LAMEMP3RSBitrateQ = New System.Windows.Forms.TextBox
        Me.LAMEMP3RSAudioModeCombo = New System.Windows.Forms.TextBox
        Me.LAMEMP3RSSamplerate = New System.Windows.Forms.TextBox
        Me.LAMEMP3RSNormalizer = New System.Windows.Forms.TextBox
        Me.LAMEMP3EncodingStartBTN = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.AACProfileLabel = New System.Windows.Forms.Label
        Me.NeroAACAACProfileCombo = New System.Windows.Forms.ComboBox
        Me.BitrateModeLabel = New System.Windows.Forms.Label
        Me.NeroAACBitrateMode = New System.Windows.Forms.ComboBox
        Me.BitrateLabel = New System.Windows.Forms.Label
        Me.NeroAACBitrateBox = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.QLabel = New System.Windows.Forms.Label
        Me.NeroAACQUpDown = New System.Windows.Forms.NumericUpDown
        Me.NeroAACQScroll = New System.Windows.Forms.HScrollBar
        Me.LowestLabel = New System.Windows.Forms.Label
        Me.HighestLabel = New System.Windows.Forms.Label
        Me.NeroAACHEAACSAMINFO = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.ChLabel = New System.Windows.Forms.Label
        Me.NeroAACChRadio1 = New System.Windows.Forms.RadioButton
        Me.NeroAACChRadio2 = New System.Windows.Forms.RadioButton
        Me.NeroAACChRadio3 = New System.Windows.Forms.RadioButton
        Me.NeroAACChRadio4 = New System.Windows.Forms.RadioButton
        Me.SamplerateLabel = New System.Windows.Forms.Label
        Me.NeroAACSamplerateCombo = New System.Windows.Forms.ComboBox
        Me.NeroAACSamplerateCheck = New System.Windows.Forms.CheckBox
        Me.NeroAACNormalizerCheckBox = New System.Windows.Forms.CheckBox
        Me.NormalizerLabel = New System.Windows.Forms.Label
        Me.NeroAACNormalizerUpDown = New System.Windows.Forms.NumericUpDown
        Me.FilenameExtensionLabel = New System.Windows.Forms.Label
        Me.NeroAACFilenameExtensionCombo = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.NeroAACReSultValue = New System.Windows.Forms.TextBox
        Me.NeroAACReSultFFmpegValue = New System.Windows.Forms.TextBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.NeroAACRSProfile = New System.Windows.Forms.TextBox
        Me.NeroAACRSBitrateQ = New System.Windows.Forms.TextBox
        Me.NeroAACRSFCh = New System.Windows.Forms.TextBox
        Me.NeroAACRSFSamplerate = New System.Windows.Forms.TextBox
        Me.NeroAACRSNormalizer = New System.Windows.Forms.TextBox
        Me.NeroAACEncodingStartBTN = New System.Windows.Forms.Button
        Me.BitrateModeLabel3 = New System.Windows.Forms.Label
        Me.VorbisBitrateMode = New System.Windows.Forms.ComboBox
        Me.BitrateLabel3 = New System.Windows.Forms.Label
        Me.VorbisBitrateBox = New System.Windows.Forms.ComboBox
        Me.MinimumLabel = New System.Windows.Forms.Label
        Me.VorbisMinimumBitrateBox = New System.Windows.Forms.ComboBox
        Me.MaximumLabel = New System.Windows.Forms.Label
        Me.VorbisMaximumBitrateBox = New System.Windows.Forms.ComboBox
        Me.QLabel3 = New System.Windows.Forms.Label
        Me.VorbisQUpDown = New System.Windows.Forms.NumericUpDown
        Me.VorbisQScroll = New System.Windows.Forms.HScrollBar
        Me.LowestLabel3 = New System.Windows.Forms.Label
        Me.HighestLabel3 = New System.Windows.Forms.Label
        Me.ChLabel2 = New System.Windows.Forms.Label
        Me.VorbisChRadio1 = New System.Windows.Forms.RadioButton
        Me.VorbisChRadio2 = New System.Windows.Forms.RadioButton
        Me.VorbisChRadio3 = New System.Windows.Forms.RadioButton
        Me.VorbisChRadio4 = New System.Windows.Forms.RadioButton
        Me.SamplerateLabel3 = New System.Windows.Forms.Label
        Me.VorbisSamplerateCombo = New System.Windows.Forms.ComboBox
        Me.VorbisSamplerateCheck = New System.Windows.Forms.CheckBox
        Me.VorbisNormalizerCheckBox = New System.Windows.Forms.CheckBox
        Me.NormalizerLabel3 = New System.Windows.Forms.Label
        Me.VorbisNormalizerUpDown = New System.Windows.Forms.NumericUpDown
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.VorbisReSultValue = New System.Windows.Forms.TextBox
        Me.VorbisReSultFFmpegValue = New System.Windows.Forms.TextBox
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.VorbisRSBitrateQ = New System.Windows.Forms.TextBox
        Me.VorbisRSFCh = New System.Windows.Forms.TextBox
        Me.VorbisRSFSamplerate = New System.Windows.Forms.TextBox
        Me.VorbisRSNormalizer = New System.Windows.Forms.TextBox
        Me.VorbisEncodingStartBTN = New System.Windows.Forms.Button
        Me.BitrateLabel4 = New System.Windows.Forms.Label
        Me.FFmpegAC3BitrateBox = New System.Windows.Forms.ComboBox
        Me.ChLabel3 = New System.Windows.Forms.Label
        Me.FFmpegAC3ChRadio1 = New System.Windows.Forms.RadioButton
        Me.FFmpegAC3ChRadio2 = New System.Windows.Forms.RadioButton
        Me.FFmpegAC3ChRadio3 = New System.Windows.Forms.RadioButton
        Me.FFmpegAC3ChRadio4 = New System.Windows.Forms.RadioButton
        Me.SamplerateLabel4 = New System.Windows.Forms.Label
        Me.FFmpegAC3SamplerateCombo = New System.Windows.Forms.ComboBox
        Me.FFmpegAC3SamplerateCheck = New System.Windows.Forms.CheckBox
        Me.FFmpegAC3NormalizerCheckBox = New System.Windows.Forms.CheckBox
        Me.NormalizerLabel4 = New System.Windows.Forms.Label
        Me.FFmpegAC3NormalizerUpDown = New System.Windows.Forms.NumericUpDown
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.FFmpegAC3ReSultFFmpegValue = New System.Windows.Forms.TextBox
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.FFmpegAC3RSFBitrate = New System.Windows.Forms.TextBox
        Me.FFmpegAC3RSFCh = New System.Windows.Forms.TextBox
        Me.FFmpegAC3RSFSamplerate = New System.Windows.Forms.TextBox
        Me.FFmpegAC3RSNormalizer = New System.Windows.Forms.TextBox
        Me.FFmpegAC3EncodingStartBTN = New System.Windows.Forms.Button
        Me.BitrateLabel5 = New System.Windows.Forms.Label
        Me.FFmpegMP2BitrateBox = New System.Windows.Forms.ComboBox
        Me.ChLabel4 = New System.Windows.Forms.Label
        Me.FFmpegMP2ChRadio1 = New System.Windows.Forms.RadioButton
        Me.FFmpegMP2ChRadio2 = New System.Windows.Forms.RadioButton
        Me.SamplerateLabel5 = New System.Windows.Forms.Label
        Me.FFmpegMP2SamplerateCombo = New System.Windows.Forms.ComboBox
        Me.FFmpegMP2SamplerateCheck = New System.Windows.Forms.CheckBox
        Me.FFmpegMP2NormalizerCheckBox = New System.Windows.Forms.CheckBox
        Me.NormalizerLabel5 = New System.Windows.Forms.Label
        Me.FFmpegMP2NormalizerUpDown = New System.Windows.Forms.NumericUpDown
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.FFmpegMP2ReSultFFmpegValue = New System.Windows.Forms.TextBox
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.FFmpegMP2RSFBitrate = New System.Windows.Forms.TextBox
        Me.FFmpegMP2RSFCh = New System.Windows.Forms.TextBox
        Me.FFmpegMP2RSFSamplerate = New System.Windows.Forms.TextBox
        Me.FFmpegMP2RSNormalizer = New System.Windows.Forms.TextBox
        Me.FFmpegMP2EncodingStartBTN = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ProgramPathGroupBox = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ffmpegTextBox = New System.Windows.Forms.TextBox
        Me.offmpegBTN = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lameTextBox = New System.Windows.Forms.TextBox
        Me.olameBTN = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.neroaacencTextBox = New System.Windows.Forms.TextBox
        Me.oneroaacencBTN = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.neroaacdecTextBox = New System.Windows.Forms.TextBox
        Me.oneroaacdecBTN = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.neroaactagTextBox = New System.Windows.Forms.TextBox
        Me.oneroaactagBTN = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.oggenc2TextBox = New System.Windows.Forms.TextBox
        Me.ooggenc2BTN = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.normalizeTextBox = New System.Windows.Forms.TextBox
        Me.normalizeBTN = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.CPUPriorityGroupBox = New System.Windows.Forms.GroupBox
        Me.CPUPriorityList = New System.Windows.Forms.ComboBox
        Me.LanguageGroupBox = New System.Windows.Forms.GroupBox
        Me.LanguageCombo = New System.Windows.Forms.ComboBox
        Me.LanBTN = New System.Windows.Forms.Button
        Me.InitializationGroupBox = New System.Windows.Forms.GroupBox
        Me.ConDefBtn = New System.Windows.Forms.Button
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.EncDef = New System.Windows.Forms.GroupBox
        Me.LAMEMP3DefBtn = New System.Windows.Forms.Button
        Me.NeroAACDefBtn = New System.Windows.Forms.Button
        Me.VorbisDefBtn = New System.Windows.Forms.Button
        Me.FFmpegAC3DefBtn = New System.Windows.Forms.Button
        Me.FFmpegMP2DefBtn = New System.Windows.Forms.Button
        Me.EncGroBox = New System.Windows.Forms.GroupBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label17 = New System.Windows.Forms.Label
        Me.EncFileName = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.INFORECEIVETEXT = New System.Windows.Forms.RichTextBox
        Me.ResumeSuspendPN = New System.Windows.Forms.Panel
        Me.SuspendBTN = New System.Windows.Forms.Button
        Me.ResumeBTN = New System.Windows.Forms.Button
        Me.OpenSFolderBTN = New System.Windows.Forms.Button
        Me.FileGB = New System.Windows.Forms.GroupBox
        Me.FileL = New System.Windows.Forms.Label
        Me.FilePB = New System.Windows.Forms.ProgressBar
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.inputfile = New System.Windows.Forms.TextBox
        Me.OutPutFileName = New System.Windows.Forms.TextBox
        Me.hProcess = New System.Windows.Forms.TextBox
        Me.hThread = New System.Windows.Forms.TextBox
        Me.EncodingFinish = New System.Windows.Forms.TextBox
        Me.EncodingStop = New System.Windows.Forms.TextBox
        Me.OutputFolderErrFS = New System.Windows.Forms.TextBox
        Me.OutputFolderErrFN = New System.Windows.Forms.TextBox
        Me.ExitMsg = New System.Windows.Forms.TextBox
        Me.OFDFilterSupport = New System.Windows.Forms.TextBox
        Me.OFDFilterVideo = New System.Windows.Forms.TextBox
        Me.OFDFilterAudio = New System.Windows.Forms.TextBox
        Me.OFDFilterAll = New System.Windows.Forms.TextBox
        Me.FontNameV = New System.Windows.Forms.TextBox
        Me.FontSizeV = New System.Windows.Forms.TextBox
        Me.ProgramInfoGroupBox = New System.Windows.Forms.GroupBox
        Me.VerInfoL = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.SiteLink = New System.Windows.Forms.LinkLabel
        Me.InfoTabControl = New System.Windows.Forms.TabControl
        Me.License_TAB = New System.Windows.Forms.TabPage
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Special_Thanks_TAB = New System.Windows.Forms.TabPage
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Changelog_TAB = New System.Windows.Forms.TabPage
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.FileListViewMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoveMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.OpenComponentDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ReSultTimer = New System.Windows.Forms.Timer(Me.components)
        Me.InfoOuputTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SaveFolderGroupBox.SuspendLayout()
        Me.CodecTabControl.SuspendLayout()
        Me.LAME_MP3_TAB.SuspendLayout()
        Me.Nero_AAC_TAB.SuspendLayout()
        Me.Vorbis_TAB.SuspendLayout()
        Me.FFmpeg_AC3_TAB.SuspendLayout()
        Me.FFmpeg_MP2_TAB.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ProgramPathGroupBox.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.CPUPriorityGroupBox.SuspendLayout()
        Me.LanguageGroupBox.SuspendLayout()
        Me.InitializationGroupBox.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.EncDef.SuspendLayout()
        Me.EncGroBox.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.ResumeSuspendPN.SuspendLayout()
        Me.FileGB.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.ProgramInfoGroupBox.SuspendLayout()
        Me.InfoTabControl.SuspendLayout()
        Me.License_TAB.SuspendLayout()
        Me.Special_Thanks_TAB.SuspendLayout()
        Me.Changelog_TAB.SuspendLayout()
        Me.FileListViewMenuStrip.SuspendLayout()
        CType(Me.LAMEMP3QUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LAMEMP3NormalizerUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NeroAACQUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NeroAACNormalizerUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VorbisQUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VorbisNormalizerUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FFmpegAC3NormalizerUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FFmpegMP2NormalizerUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Controls.Add(Me.TabPage5)
        Me.TabControl.Location = New System.Drawing.Point(6, 6)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(608, 430)
        Me.TabControl.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.FileListView)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.SaveFolderGroupBox)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "File list"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CodecTabControl)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Encoder"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel2)
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Controls.Add(Me.Panel4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Settings"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.EncGroBox)
        Me.TabPage4.Controls.Add(Me.GroupBox9)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Encoding"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.ProgramInfoGroupBox)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Info"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'FirstEncStrBtn
        '
        Me.FirstEncStrBtn.Location = New System.Drawing.Point(440, 442)
        Me.FirstEncStrBtn.Name = "FirstEncStrBtn"
        Me.FirstEncStrBtn.Size = New System.Drawing.Size(84, 30)
        Me.FirstEncStrBtn.TabIndex = 1
        Me.FirstEncStrBtn.Text = "Start"
        Me.FirstEncStrBtn.UseVisualStyleBackColor = True
        '
        'EncStop
        '
        Me.EncStop.Location = New System.Drawing.Point(530, 442)
        Me.EncStop.Name = "EncStop"
        Me.EncStop.Size = New System.Drawing.Size(84, 30)
        Me.EncStop.TabIndex = 2
        Me.EncStop.Text = "Stop"
        Me.EncStop.UseVisualStyleBackColor = True
        Me.EncStop.Visible = False
        '
        'FileListView
        '
        Me.FileListView.AllowDrop = True
        Me.FileListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.FileListView.ContextMenuStrip = Me.FileListViewMenuStrip
        Me.FileListView.FullRowSelect = True
        Me.FileListView.Location = New System.Drawing.Point(6, 6)
        Me.FileListView.Name = "FileListView"
        Me.FileListView.Size = New System.Drawing.Size(588, 270)
        Me.FileListView.TabIndex = 0
        Me.FileListView.UseCompatibleStateImageBehavior = False
        Me.FileListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "File name"
        Me.ColumnHeader1.Width = 550
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Path"
        Me.ColumnHeader2.Width = 300
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Output name"
        Me.ColumnHeader3.Width = 150
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.AddBTN)
        Me.Panel1.Controls.Add(Me.RemoveBTN)
        Me.Panel1.Controls.Add(Me.RemoveAllBTN)
        Me.Panel1.Location = New System.Drawing.Point(6, 280)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(588, 32)
        Me.Panel1.TabIndex = 1
        '
        'AddBTN
        '
        Me.AddBTN.Location = New System.Drawing.Point(0, 4)
        Me.AddBTN.Name = "AddBTN"
        Me.AddBTN.Size = New System.Drawing.Size(90, 25)
        Me.AddBTN.TabIndex = 0
        Me.AddBTN.Text = "Add"
        Me.AddBTN.UseVisualStyleBackColor = True
        '
        'RemoveBTN
        '
        Me.RemoveBTN.Location = New System.Drawing.Point(96, 4)
        Me.RemoveBTN.Name = "RemoveBTN"
        Me.RemoveBTN.Size = New System.Drawing.Size(90, 25)
        Me.RemoveBTN.TabIndex = 1
        Me.RemoveBTN.Text = "Remove"
        Me.RemoveBTN.UseVisualStyleBackColor = True
        '
        'RemoveAllBTN
        '
        Me.RemoveAllBTN.Location = New System.Drawing.Point(192, 4)
        Me.RemoveAllBTN.Name = "RemoveAllBTN"
        Me.RemoveAllBTN.Size = New System.Drawing.Size(90, 25)
        Me.RemoveAllBTN.TabIndex = 2
        Me.RemoveAllBTN.Text = "Remove all"
        Me.RemoveAllBTN.UseVisualStyleBackColor = True
        '
        'SaveFolderGroupBox
        '
        Me.SaveFolderGroupBox.Controls.Add(Me.outputfolder)
        Me.SaveFolderGroupBox.Controls.Add(Me.BrowseFolderBTN)
        Me.SaveFolderGroupBox.Controls.Add(Me.OpenFolderBTN)
        Me.SaveFolderGroupBox.Location = New System.Drawing.Point(6, 318)
        Me.SaveFolderGroupBox.Name = "SaveFolderGroupBox"
        Me.SaveFolderGroupBox.Size = New System.Drawing.Size(588, 56)
        Me.SaveFolderGroupBox.TabIndex = 2
        Me.SaveFolderGroupBox.Text = "Output folder"
        '
        'outputfolder
        '
        Me.outputfolder.Location = New System.Drawing.Point(8, 22)
        Me.outputfolder.Name = "outputfolder"
        Me.outputfolder.Size = New System.Drawing.Size(404, 19)
        Me.outputfolder.TabIndex = 0
        Me.outputfolder.Text = ""
        '
        'BrowseFolderBTN
        '
        Me.BrowseFolderBTN.Location = New System.Drawing.Point(418, 20)
        Me.BrowseFolderBTN.Name = "BrowseFolderBTN"
        Me.BrowseFolderBTN.Size = New System.Drawing.Size(78, 23)
        Me.BrowseFolderBTN.TabIndex = 1
        Me.BrowseFolderBTN.Text = "Browse"
        Me.BrowseFolderBTN.UseVisualStyleBackColor = True
        '
        'OpenFolderBTN
        '
        Me.OpenFolderBTN.Location = New System.Drawing.Point(502, 20)
        Me.OpenFolderBTN.Name = "OpenFolderBTN"
        Me.OpenFolderBTN.Size = New System.Drawing.Size(78, 23)
        Me.OpenFolderBTN.TabIndex = 2
        Me.OpenFolderBTN.Text = "Open folder"
        Me.OpenFolderBTN.UseVisualStyleBackColor = True
        '
        'CodecTabControl
        '
        Me.CodecTabControl.Controls.Add(Me.LAME_MP3_TAB)
        Me.CodecTabControl.Controls.Add(Me.Nero_AAC_TAB)
        Me.CodecTabControl.Controls.Add(Me.Vorbis_TAB)
        Me.CodecTabControl.Controls.Add(Me.FFmpeg_AC3_TAB)
        Me.CodecTabControl.Controls.Add(Me.FFmpeg_MP2_TAB)
        Me.CodecTabControl.Location = New System.Drawing.Point(6, 6)
        Me.CodecTabControl.Name = "CodecTabControl"
        Me.CodecTabControl.SelectedIndex = 0
        Me.CodecTabControl.Size = New System.Drawing.Size(588, 392)
        Me.CodecTabControl.TabIndex = 0
        '
        'LAME_MP3_TAB
        '
        Me.LAME_MP3_TAB.Controls.Add(Me.BitrateModeLabel2)
        Me.LAME_MP3_TAB.Controls.Add(Me.LAMEMP3BitrateMode)
        Me.LAME_MP3_TAB.Controls.Add(Me.BitrateLabel2)
        Me.LAME_MP3_TAB.Controls.Add(Me.LAMEMP3BitrateBox)
        Me.LAME_MP3_TAB.Controls.Add(Me.QLabel2)
        Me.LAME_MP3_TAB.Controls.Add(Me.LAMEMP3QUpDown)
        Me.LAME_MP3_TAB.Controls.Add(Me.LAMEMP3QScroll)
        Me.LAME_MP3_TAB.Controls.Add(Me.HighestLabel2)
        Me.LAME_MP3_TAB.Controls.Add(Me.LowestLabel2)
        Me.LAME_MP3_TAB.Controls.Add(Me.AudioModeLabel)
        Me.LAME_MP3_TAB.Controls.Add(Me.LAMEMP3AudioModeCombo)
        Me.LAME_MP3_TAB.Controls.Add(Me.SamplerateLabel2)
        Me.LAME_MP3_TAB.Controls.Add(Me.LAMEMP3SamplerateCombo)
        Me.LAME_MP3_TAB.Controls.Add(Me.LAMEMP3SamplerateCheck)
        Me.LAME_MP3_TAB.Controls.Add(Me.LAMEMP3NormalizerCheckBox)
        Me.LAME_MP3_TAB.Controls.Add(Me.NormalizerLabel2)
        Me.LAME_MP3_TAB.Controls.Add(Me.LAMEMP3NormalizerUpDown)
        Me.LAME_MP3_TAB.Controls.Add(Me.LAMEMP3ReSultValue)
        Me.LAME_MP3_TAB.Controls.Add(Me.Panel8)
        Me.LAME_MP3_TAB.Controls.Add(Me.LAMEMP3EncodingStartBTN)
        Me.LAME_MP3_TAB.Location = New System.Drawing.Point(4, 22)
        Me.LAME_MP3_TAB.Name = "LAME_MP3_TAB"
        Me.LAME_MP3_TAB.Padding = New System.Windows.Forms.Padding(3)
        Me.LAME_MP3_TAB.TabIndex = 0
        Me.LAME_MP3_TAB.Text = "LAME MP3"
        Me.LAME_MP3_TAB.UseVisualStyleBackColor = True
        '
        'Nero_AAC_TAB
        '
        Me.Nero_AAC_TAB.Controls.Add(Me.GroupBox1)
        Me.Nero_AAC_TAB.Controls.Add(Me.GroupBox7)
        Me.Nero_AAC_TAB.Controls.Add(Me.GroupBox2)
        Me.Nero_AAC_TAB.Controls.Add(Me.Panel7)
        Me.Nero_AAC_TAB.Controls.Add(Me.NeroAACEncodingStartBTN)
        Me.Nero_AAC_TAB.Location = New System.Drawing.Point(4, 22)
        Me.Nero_AAC_TAB.Name = "Nero_AAC_TAB"
        Me.Nero_AAC_TAB.Padding = New System.Windows.Forms.Padding(3)
        Me.Nero_AAC_TAB.TabIndex = 1
        Me.Nero_AAC_TAB.Text = "Nero AAC"
        Me.Nero_AAC_TAB.UseVisualStyleBackColor = True
        '
        'Vorbis_TAB
        '
        Me.Vorbis_TAB.Controls.Add(Me.BitrateModeLabel3)
        Me.Vorbis_TAB.Controls.Add(Me.VorbisBitrateMode)
        Me.Vorbis_TAB.Controls.Add(Me.BitrateLabel3)
        Me.Vorbis_TAB.Controls.Add(Me.VorbisBitrateBox)
        Me.Vorbis_TAB.Controls.Add(Me.MinimumLabel)
        Me.Vorbis_TAB.Controls.Add(Me.VorbisMinimumBitrateBox)
        Me.Vorbis_TAB.Controls.Add(Me.MaximumLabel)
        Me.Vorbis_TAB.Controls.Add(Me.VorbisMaximumBitrateBox)
        Me.Vorbis_TAB.Controls.Add(Me.QLabel3)
        Me.Vorbis_TAB.Controls.Add(Me.VorbisQUpDown)
        Me.Vorbis_TAB.Controls.Add(Me.VorbisQScroll)
        Me.Vorbis_TAB.Controls.Add(Me.LowestLabel3)
        Me.Vorbis_TAB.Controls.Add(Me.HighestLabel3)
        Me.Vorbis_TAB.Controls.Add(Me.ChLabel2)
        Me.Vorbis_TAB.Controls.Add(Me.VorbisChRadio1)
        Me.Vorbis_TAB.Controls.Add(Me.VorbisChRadio2)
        Me.Vorbis_TAB.Controls.Add(Me.VorbisChRadio3)
        Me.Vorbis_TAB.Controls.Add(Me.VorbisChRadio4)
        Me.Vorbis_TAB.Controls.Add(Me.SamplerateLabel3)
        Me.Vorbis_TAB.Controls.Add(Me.VorbisSamplerateCombo)
        Me.Vorbis_TAB.Controls.Add(Me.VorbisSamplerateCheck)
        Me.Vorbis_TAB.Controls.Add(Me.VorbisNormalizerCheckBox)
        Me.Vorbis_TAB.Controls.Add(Me.NormalizerLabel3)
        Me.Vorbis_TAB.Controls.Add(Me.VorbisNormalizerUpDown)
        Me.Vorbis_TAB.Controls.Add(Me.GroupBox3)
        Me.Vorbis_TAB.Controls.Add(Me.Panel9)
        Me.Vorbis_TAB.Controls.Add(Me.VorbisEncodingStartBTN)
        Me.Vorbis_TAB.Location = New System.Drawing.Point(4, 22)
        Me.Vorbis_TAB.Name = "Vorbis_TAB"
        Me.Vorbis_TAB.Padding = New System.Windows.Forms.Padding(3)
        Me.Vorbis_TAB.TabIndex = 2
        Me.Vorbis_TAB.Text = "Vorbis"
        Me.Vorbis_TAB.UseVisualStyleBackColor = True
        '
        'FFmpeg_AC3_TAB
        '
        Me.FFmpeg_AC3_TAB.Controls.Add(Me.BitrateLabel4)
        Me.FFmpeg_AC3_TAB.Controls.Add(Me.FFmpegAC3BitrateBox)
        Me.FFmpeg_AC3_TAB.Controls.Add(Me.ChLabel3)
        Me.FFmpeg_AC3_TAB.Controls.Add(Me.FFmpegAC3ChRadio1)
        Me.FFmpeg_AC3_TAB.Controls.Add(Me.FFmpegAC3ChRadio2)
        Me.FFmpeg_AC3_TAB.Controls.Add(Me.FFmpegAC3ChRadio3)
        Me.FFmpeg_AC3_TAB.Controls.Add(Me.FFmpegAC3ChRadio4)
        Me.FFmpeg_AC3_TAB.Controls.Add(Me.SamplerateLabel4)
        Me.FFmpeg_AC3_TAB.Controls.Add(Me.FFmpegAC3SamplerateCombo)
        Me.FFmpeg_AC3_TAB.Controls.Add(Me.FFmpegAC3SamplerateCheck)
        Me.FFmpeg_AC3_TAB.Controls.Add(Me.FFmpegAC3NormalizerCheckBox)
        Me.FFmpeg_AC3_TAB.Controls.Add(Me.NormalizerLabel4)
        Me.FFmpeg_AC3_TAB.Controls.Add(Me.FFmpegAC3NormalizerUpDown)
        Me.FFmpeg_AC3_TAB.Controls.Add(Me.GroupBox4)
        Me.FFmpeg_AC3_TAB.Controls.Add(Me.Panel10)
        Me.FFmpeg_AC3_TAB.Controls.Add(Me.FFmpegAC3EncodingStartBTN)
        Me.FFmpeg_AC3_TAB.Location = New System.Drawing.Point(4, 22)
        Me.FFmpeg_AC3_TAB.Name = "FFmpeg_AC3_TAB"
        Me.FFmpeg_AC3_TAB.Padding = New System.Windows.Forms.Padding(3)
        Me.FFmpeg_AC3_TAB.TabIndex = 3
        Me.FFmpeg_AC3_TAB.Text = "FFmpeg AC-3"
        Me.FFmpeg_AC3_TAB.UseVisualStyleBackColor = True
        '
        'FFmpeg_MP2_TAB
        '
        Me.FFmpeg_MP2_TAB.Controls.Add(Me.BitrateLabel5)
        Me.FFmpeg_MP2_TAB.Controls.Add(Me.FFmpegMP2BitrateBox)
        Me.FFmpeg_MP2_TAB.Controls.Add(Me.ChLabel4)
        Me.FFmpeg_MP2_TAB.Controls.Add(Me.FFmpegMP2ChRadio1)
        Me.FFmpeg_MP2_TAB.Controls.Add(Me.FFmpegMP2ChRadio2)
        Me.FFmpeg_MP2_TAB.Controls.Add(Me.SamplerateLabel5)
        Me.FFmpeg_MP2_TAB.Controls.Add(Me.FFmpegMP2SamplerateCombo)
        Me.FFmpeg_MP2_TAB.Controls.Add(Me.FFmpegMP2SamplerateCheck)
        Me.FFmpeg_MP2_TAB.Controls.Add(Me.FFmpegMP2NormalizerCheckBox)
        Me.FFmpeg_MP2_TAB.Controls.Add(Me.NormalizerLabel5)
        Me.FFmpeg_MP2_TAB.Controls.Add(Me.FFmpegMP2NormalizerUpDown)
        Me.FFmpeg_MP2_TAB.Controls.Add(Me.GroupBox5)
        Me.FFmpeg_MP2_TAB.Controls.Add(Me.Panel11)
        Me.FFmpeg_MP2_TAB.Controls.Add(Me.FFmpegMP2EncodingStartBTN)
        Me.FFmpeg_MP2_TAB.Location = New System.Drawing.Point(4, 22)
        Me.FFmpeg_MP2_TAB.Name = "FFmpeg_MP2_TAB"
        Me.FFmpeg_MP2_TAB.Padding = New System.Windows.Forms.Padding(3)
        Me.FFmpeg_MP2_TAB.TabIndex = 4
        Me.FFmpeg_MP2_TAB.Text = "FFmpeg MP2"
        Me.FFmpeg_MP2_TAB.UseVisualStyleBackColor = True
        '
        'BitrateModeLabel2
        '
        Me.BitrateModeLabel2.AutoSize = True
        Me.BitrateModeLabel2.Location = New System.Drawing.Point(12, 12)
        Me.BitrateModeLabel2.Name = "BitrateModeLabel2"
        Me.BitrateModeLabel2.TabIndex = 0
        Me.BitrateModeLabel2.Text = "Bitrate mode:"
        '
        'LAMEMP3BitrateMode
        '
        Me.LAMEMP3BitrateMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LAMEMP3BitrateMode.FormattingEnabled = True
        Me.LAMEMP3BitrateMode.Items.AddRange(New Object() {"ABR (--abr)", "CBR (-b)", "VBR (-V)"})
        Me.LAMEMP3BitrateMode.Location = New System.Drawing.Point(120, 9)
        Me.LAMEMP3BitrateMode.Name = "LAMEMP3BitrateMode"
        Me.LAMEMP3BitrateMode.Size = New System.Drawing.Size(150, 20)
        Me.LAMEMP3BitrateMode.TabIndex = 1
        '
        'BitrateLabel2
        '
        Me.BitrateLabel2.AutoSize = True
        Me.BitrateLabel2.Location = New System.Drawing.Point(12, 40)
        Me.BitrateLabel2.Name = "BitrateLabel2"
        Me.BitrateLabel2.TabIndex = 2
        Me.BitrateLabel2.Text = "Bitrate (kbps):"
        '
        'LAMEMP3BitrateBox
        '
        Me.LAMEMP3BitrateBox.FormattingEnabled = True
        Me.LAMEMP3BitrateBox.Items.AddRange(New Object() {"32", "40", "48", "56", "64", "80", "96", "112", "128", "160", "192", "224", "256", "320"})
        Me.LAMEMP3BitrateBox.Location = New System.Drawing.Point(120, 37)
        Me.LAMEMP3BitrateBox.Name = "LAMEMP3BitrateBox"
        Me.LAMEMP3BitrateBox.Size = New System.Drawing.Size(70, 20)
        Me.LAMEMP3BitrateBox.TabIndex = 3
        '
        'QLabel2
        '
        Me.QLabel2.AutoSize = True
        Me.QLabel2.Location = New System.Drawing.Point(12, 68)
        Me.QLabel2.Name = "QLabel2"
        Me.QLabel2.TabIndex = 4
        Me.QLabel2.Text = "Quality:"
        '
        'LAMEMP3QUpDown
        '
        Me.LAMEMP3QUpDown.DecimalPlaces = 2
        Me.LAMEMP3QUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.LAMEMP3QUpDown.Location = New System.Drawing.Point(120, 66)
        Me.LAMEMP3QUpDown.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.LAMEMP3QUpDown.Name = "LAMEMP3QUpDown"
        Me.LAMEMP3QUpDown.Size = New System.Drawing.Size(60, 19)
        Me.LAMEMP3QUpDown.TabIndex = 5
        '
        'LAMEMP3QScroll
        '
        Me.LAMEMP3QScroll.LargeChange = 10
        Me.LAMEMP3QScroll.Location = New System.Drawing.Point(12, 94)
        Me.LAMEMP3QScroll.Maximum = 900
        Me.LAMEMP3QScroll.Name = "LAMEMP3QScroll"
        Me.LAMEMP3QScroll.Size = New System.Drawing.Size(264, 17)
        Me.LAMEMP3QScroll.TabIndex = 6
        '
        'HighestLabel2
        '
        Me.HighestLabel2.AutoSize = True
        Me.HighestLabel2.Location = New System.Drawing.Point(12, 114)
        Me.HighestLabel2.Name = "HighestLabel2"
        Me.HighestLabel2.TabIndex = 7
        Me.HighestLabel2.Text = "Highest"
        '
        'LowestLabel2
        '
        Me.LowestLabel2.AutoSize = True
        Me.LowestLabel2.Location = New System.Drawing.Point(232, 114)
        Me.LowestLabel2.Name = "LowestLabel2"
        Me.LowestLabel2.TabIndex = 8
        Me.LowestLabel2.Text = "Lowest"
        '
        'AudioModeLabel
        '
        Me.AudioModeLabel.AutoSize = True
        Me.AudioModeLabel.Location = New System.Drawing.Point(300, 12)
        Me.AudioModeLabel.Name = "AudioModeLabel"
        Me.AudioModeLabel.TabIndex = 9
        Me.AudioModeLabel.Text = "Audio mode:"
        '
        'LAMEMP3AudioModeCombo
        '
        Me.LAMEMP3AudioModeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LAMEMP3AudioModeCombo.FormattingEnabled = True
        Me.LAMEMP3AudioModeCombo.Items.AddRange(New Object() {"Joint stereo", "Stereo", "Forced joint stereo", "Dual channel", "Mono"})
        Me.LAMEMP3AudioModeCombo.Location = New System.Drawing.Point(410, 9)
        Me.LAMEMP3AudioModeCombo.Name = "LAMEMP3AudioModeCombo"
        Me.LAMEMP3AudioModeCombo.Size = New System.Drawing.Size(150, 20)
        Me.LAMEMP3AudioModeCombo.TabIndex = 10
        '
        'SamplerateLabel2
        '
        Me.SamplerateLabel2.AutoSize = True
        Me.SamplerateLabel2.Location = New System.Drawing.Point(300, 40)
        Me.SamplerateLabel2.Name = "SamplerateLabel2"
        Me.SamplerateLabel2.TabIndex = 11
        Me.SamplerateLabel2.Text = "Sample rate:"
        '
        'LAMEMP3SamplerateCombo
        '
        Me.LAMEMP3SamplerateCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LAMEMP3SamplerateCombo.FormattingEnabled = True
        Me.LAMEMP3SamplerateCombo.Items.AddRange(New Object() {"8000", "11025", "12000", "16000", "22050", "24000", "32000", "44100", "48000"})
        Me.LAMEMP3SamplerateCombo.Location = New System.Drawing.Point(410, 37)
        Me.LAMEMP3SamplerateCombo.Name = "LAMEMP3SamplerateCombo"
        Me.LAMEMP3SamplerateCombo.Size = New System.Drawing.Size(80, 20)
        Me.LAMEMP3SamplerateCombo.TabIndex = 12
        '
        'LAMEMP3SamplerateCheck
        '
        Me.LAMEMP3SamplerateCheck.Location = New System.Drawing.Point(300, 64)
        Me.LAMEMP3SamplerateCheck.Name = "LAMEMP3SamplerateCheck"
        Me.LAMEMP3SamplerateCheck.Size = New System.Drawing.Size(120, 20)
        Me.LAMEMP3SamplerateCheck.TabIndex = 13
        Me.LAMEMP3SamplerateCheck.Text = "Resample"
        Me.LAMEMP3SamplerateCheck.UseVisualStyleBackColor = True
        '
        'LAMEMP3NormalizerCheckBox
        '
        Me.LAMEMP3NormalizerCheckBox.Location = New System.Drawing.Point(300, 94)
        Me.LAMEMP3NormalizerCheckBox.Name = "LAMEMP3NormalizerCheckBox"
        Me.LAMEMP3NormalizerCheckBox.Size = New System.Drawing.Size(120, 20)
        Me.LAMEMP3NormalizerCheckBox.TabIndex = 14
        Me.LAMEMP3NormalizerCheckBox.Text = "Normalize"
        Me.LAMEMP3NormalizerCheckBox.UseVisualStyleBackColor = True
        '
        'NormalizerLabel2
        '
        Me.NormalizerLabel2.AutoSize = True
        Me.NormalizerLabel2.Location = New System.Drawing.Point(300, 120)
        Me.NormalizerLabel2.Name = "NormalizerLabel2"
        Me.NormalizerLabel2.TabIndex = 15
        Me.NormalizerLabel2.Text = "Peak level (%):"
        '
        'LAMEMP3NormalizerUpDown
        '
        Me.LAMEMP3NormalizerUpDown.Location = New System.Drawing.Point(410, 118)
        Me.LAMEMP3NormalizerUpDown.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.LAMEMP3NormalizerUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LAMEMP3NormalizerUpDown.Name = "LAMEMP3NormalizerUpDown"
        Me.LAMEMP3NormalizerUpDown.Size = New System.Drawing.Size(60, 19)
        Me.LAMEMP3NormalizerUpDown.TabIndex = 16
        Me.LAMEMP3NormalizerUpDown.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'LAMEMP3ReSultValue
        '
        Me.LAMEMP3ReSultValue.Location = New System.Drawing.Point(12, 216)
        Me.LAMEMP3ReSultValue.Name = "LAMEMP3ReSultValue"
        Me.LAMEMP3ReSultValue.ReadOnly = True
        Me.LAMEMP3ReSultValue.Size = New System.Drawing.Size(552, 19)
        Me.LAMEMP3ReSultValue.TabIndex = 17
        Me.LAMEMP3ReSultValue.Text = ""
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.LAMEMP3RSBitrateQ)
        Me.Panel8.Controls.Add(Me.LAMEMP3RSAudioModeCombo)
        Me.Panel8.Controls.Add(Me.LAMEMP3RSSamplerate)
        Me.Panel8.Controls.Add(Me.LAMEMP3RSNormalizer)
        Me.Panel8.Location = New System.Drawing.Point(12, 300)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(552, 28)
        Me.Panel8.TabIndex = 18
        Me.Panel8.Visible = False
        '
        'LAMEMP3RSBitrateQ
        '
        Me.LAMEMP3RSBitrateQ.Location = New System.Drawing.Point(4, 4)
        Me.LAMEMP3RSBitrateQ.Name = "LAMEMP3RSBitrateQ"
        Me.LAMEMP3RSBitrateQ.Size = New System.Drawing.Size(100, 19)
        Me.LAMEMP3RSBitrateQ.TabIndex = 0
        Me.LAMEMP3RSBitrateQ.Text = ""
        Me.LAMEMP3RSBitrateQ.Visible = False
        '
        'LAMEMP3RSAudioModeCombo
        '
        Me.LAMEMP3RSAudioModeCombo.Location = New System.Drawing.Point(112, 4)
        Me.LAMEMP3RSAudioModeCombo.Name = "LAMEMP3RSAudioModeCombo"
        Me.LAMEMP3RSAudioModeCombo.Size = New System.Drawing.Size(100, 19)
        Me.LAMEMP3RSAudioModeCombo.TabIndex = 1
        Me.LAMEMP3RSAudioModeCombo.Text = ""
        Me.LAMEMP3RSAudioModeCombo.Visible = False
        '
        'LAMEMP3RSSamplerate
        '
        Me.LAMEMP3RSSamplerate.Location = New System.Drawing.Point(220, 4)
        Me.LAMEMP3RSSamplerate.Name = "LAMEMP3RSSamplerate"
        Me.LAMEMP3RSSamplerate.Size = New System.Drawing.Size(100, 19)
        Me.LAMEMP3RSSamplerate.TabIndex = 2
        Me.LAMEMP3RSSamplerate.Text = ""
        Me.LAMEMP3RSSamplerate.Visible = False
        '
        'LAMEMP3RSNormalizer
        '
        Me.LAMEMP3RSNormalizer.Location = New System.Drawing.Point(328, 4)
        Me.LAMEMP3RSNormalizer.Name = "LAMEMP3RSNormalizer"
        Me.LAMEMP3RSNormalizer.Size = New System.Drawing.Size(100, 19)
        Me.LAMEMP3RSNormalizer.TabIndex = 3
        Me.LAMEMP3RSNormalizer.Text = ""
        Me.LAMEMP3RSNormalizer.Visible = False
        '
        'LAMEMP3EncodingStartBTN
        '
        Me.LAMEMP3EncodingStartBTN.Location = New System.Drawing.Point(480, 330)
        Me.LAMEMP3EncodingStartBTN.Name = "LAMEMP3EncodingStartBTN"
        Me.LAMEMP3EncodingStartBTN.Size = New System.Drawing.Size(84, 23)
        Me.LAMEMP3EncodingStartBTN.TabIndex = 19
        Me.LAMEMP3EncodingStartBTN.Text = "Start"
        Me.LAMEMP3EncodingStartBTN.UseVisualStyleBackColor = True
        Me.LAMEMP3EncodingStartBTN.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.AACProfileLabel)
        Me.GroupBox1.Controls.Add(Me.NeroAACAACProfileCombo)
        Me.GroupBox1.Controls.Add(Me.BitrateModeLabel)
        Me.GroupBox1.Controls.Add(Me.NeroAACBitrateMode)
        Me.GroupBox1.Controls.Add(Me.BitrateLabel)
        Me.GroupBox1.Controls.Add(Me.NeroAACBitrateBox)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.QLabel)
        Me.GroupBox1.Controls.Add(Me.NeroAACQUpDown)
        Me.GroupBox1.Controls.Add(Me.NeroAACQScroll)
        Me.GroupBox1.Controls.Add(Me.LowestLabel)
        Me.GroupBox1.Controls.Add(Me.HighestLabel)
        Me.GroupBox1.Controls.Add(Me.NeroAACHEAACSAMINFO)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 200)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.Text = "neroAacEnc"
        '
        'AACProfileLabel
        '
        Me.AACProfileLabel.AutoSize = True
        Me.AACProfileLabel.Location = New System.Drawing.Point(8, 22)
        Me.AACProfileLabel.Name = "AACProfileLabel"
        Me.AACProfileLabel.TabIndex = 0
        Me.AACProfileLabel.Text = "AAC profile:"
        '
        'NeroAACAACProfileCombo
        '
        Me.NeroAACAACProfileCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.NeroAACAACProfileCombo.FormattingEnabled = True
        Me.NeroAACAACProfileCombo.Items.AddRange(New Object() {"Auto", "LC", "HE", "HEv2"})
        Me.NeroAACAACProfileCombo.Location = New System.Drawing.Point(110, 19)
        Me.NeroAACAACProfileCombo.Name = "NeroAACAACProfileCombo"
        Me.NeroAACAACProfileCombo.Size = New System.Drawing.Size(110, 20)
        Me.NeroAACAACProfileCombo.TabIndex = 1
        '
        'BitrateModeLabel
        '
        Me.BitrateModeLabel.AutoSize = True
        Me.BitrateModeLabel.Location = New System.Drawing.Point(8, 50)
        Me.BitrateModeLabel.Name = "BitrateModeLabel"
        Me.BitrateModeLabel.TabIndex = 2
        Me.BitrateModeLabel.Text = "Bitrate mode:"
        '
        'NeroAACBitrateMode
        '
        Me.NeroAACBitrateMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.NeroAACBitrateMode.FormattingEnabled = True
        Me.NeroAACBitrateMode.Items.AddRange(New Object() {"ABR (-br)", "CBR (-cbr)", "VBR (-q)"})
        Me.NeroAACBitrateMode.Location = New System.Drawing.Point(110, 47)
        Me.NeroAACBitrateMode.Name = "NeroAACBitrateMode"
        Me.NeroAACBitrateMode.Size = New System.Drawing.Size(110, 20)
        Me.NeroAACBitrateMode.TabIndex = 3
        '
        'BitrateLabel
        '
        Me.BitrateLabel.AutoSize = True
        Me.BitrateLabel.Location = New System.Drawing.Point(8, 78)
        Me.BitrateLabel.Name = "BitrateLabel"
        Me.BitrateLabel.TabIndex = 4
        Me.BitrateLabel.Text = "Bitrate (kbps):"
        '
        'NeroAACBitrateBox
        '
        Me.NeroAACBitrateBox.FormattingEnabled = True
        Me.NeroAACBitrateBox.Items.AddRange(New Object() {"16", "24", "32", "48", "64", "80", "96", "112", "128", "160", "192", "224", "256", "320"})
        Me.NeroAACBitrateBox.Location = New System.Drawing.Point(110, 75)
        Me.NeroAACBitrateBox.Name = "NeroAACBitrateBox"
        Me.NeroAACBitrateBox.Size = New System.Drawing.Size(70, 20)
        Me.NeroAACBitrateBox.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(186, 78)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "kbps"
        '
        'QLabel
        '
        Me.QLabel.AutoSize = True
        Me.QLabel.Location = New System.Drawing.Point(8, 106)
        Me.QLabel.Name = "QLabel"
        Me.QLabel.TabIndex = 7
        Me.QLabel.Text = "Quality:"
        '
        'NeroAACQUpDown
        '
        Me.NeroAACQUpDown.DecimalPlaces = 2
        Me.NeroAACQUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.NeroAACQUpDown.Location = New System.Drawing.Point(110, 104)
        Me.NeroAACQUpDown.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NeroAACQUpDown.Name = "NeroAACQUpDown"
        Me.NeroAACQUpDown.Size = New System.Drawing.Size(60, 19)
        Me.NeroAACQUpDown.TabIndex = 8
        '
        'NeroAACQScroll
        '
        Me.NeroAACQScroll.LargeChange = 10
        Me.NeroAACQScroll.Location = New System.Drawing.Point(8, 132)
        Me.NeroAACQScroll.Maximum = 100
        Me.NeroAACQScroll.Name = "NeroAACQScroll"
        Me.NeroAACQScroll.Size = New System.Drawing.Size(264, 17)
        Me.NeroAACQScroll.TabIndex = 9
        '
        'LowestLabel
        '
        Me.LowestLabel.AutoSize = True
        Me.LowestLabel.Location = New System.Drawing.Point(8, 152)
        Me.LowestLabel.Name = "LowestLabel"
        Me.LowestLabel.TabIndex = 10
        Me.LowestLabel.Text = "Lowest"
        '
        'HighestLabel
        '
        Me.HighestLabel.AutoSize = True
        Me.HighestLabel.Location = New System.Drawing.Point(228, 152)
        Me.HighestLabel.Name = "HighestLabel"
        Me.HighestLabel.TabIndex = 11
        Me.HighestLabel.Text = "Highest"
        '
        'NeroAACHEAACSAMINFO
        '
        Me.NeroAACHEAACSAMINFO.AutoSize = True
        Me.NeroAACHEAACSAMINFO.Location = New System.Drawing.Point(8, 176)
        Me.NeroAACHEAACSAMINFO.Name = "NeroAACHEAACSAMINFO"
        Me.NeroAACHEAACSAMINFO.TabIndex = 12
        Me.NeroAACHEAACSAMINFO.Text = "HE-AAC: a sample rate of 44100 or 48000 is advised."
        Me.NeroAACHEAACSAMINFO.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.ChLabel)
        Me.GroupBox7.Controls.Add(Me.NeroAACChRadio1)
        Me.GroupBox7.Controls.Add(Me.NeroAACChRadio2)
        Me.GroupBox7.Controls.Add(Me.NeroAACChRadio3)
        Me.GroupBox7.Controls.Add(Me.NeroAACChRadio4)
        Me.GroupBox7.Controls.Add(Me.SamplerateLabel)
        Me.GroupBox7.Controls.Add(Me.NeroAACSamplerateCombo)
        Me.GroupBox7.Controls.Add(Me.NeroAACSamplerateCheck)
        Me.GroupBox7.Controls.Add(Me.NeroAACNormalizerCheckBox)
        Me.GroupBox7.Controls.Add(Me.NormalizerLabel)
        Me.GroupBox7.Controls.Add(Me.NeroAACNormalizerUpDown)
        Me.GroupBox7.Controls.Add(Me.FilenameExtensionLabel)
        Me.GroupBox7.Controls.Add(Me.NeroAACFilenameExtensionCombo)
        Me.GroupBox7.Location = New System.Drawing.Point(292, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(280, 200)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.Text = "FFmpeg"
        '
        'ChLabel
        '
        Me.ChLabel.AutoSize = True
        Me.ChLabel.Location = New System.Drawing.Point(8, 22)
        Me.ChLabel.Name = "ChLabel"
        Me.ChLabel.TabIndex = 0
        Me.ChLabel.Text = "Channels:"
        '
        'NeroAACChRadio1
        '
        Me.NeroAACChRadio1.Location = New System.Drawing.Point(96, 20)
        Me.NeroAACChRadio1.Name = "NeroAACChRadio1"
        Me.NeroAACChRadio1.Size = New System.Drawing.Size(70, 20)
        Me.NeroAACChRadio1.TabIndex = 1
        Me.NeroAACChRadio1.TabStop = True
        Me.NeroAACChRadio1.Text = "Mono"
        Me.NeroAACChRadio1.UseVisualStyleBackColor = True
        '
        'NeroAACChRadio2
        '
        Me.NeroAACChRadio2.Location = New System.Drawing.Point(170, 20)
        Me.NeroAACChRadio2.Name = "NeroAACChRadio2"
        Me.NeroAACChRadio2.Size = New System.Drawing.Size(70, 20)
        Me.NeroAACChRadio2.TabIndex = 2
        Me.NeroAACChRadio2.TabStop = True
        Me.NeroAACChRadio2.Text = "Stereo"
        Me.NeroAACChRadio2.UseVisualStyleBackColor = True
        '
        'NeroAACChRadio3
        '
        Me.NeroAACChRadio3.Location = New System.Drawing.Point(96, 42)
        Me.NeroAACChRadio3.Name = "NeroAACChRadio3"
        Me.NeroAACChRadio3.Size = New System.Drawing.Size(70, 20)
        Me.NeroAACChRadio3.TabIndex = 3
        Me.NeroAACChRadio3.TabStop = True
        Me.NeroAACChRadio3.Text = "5.1ch"
        Me.NeroAACChRadio3.UseVisualStyleBackColor = True
        '
        'NeroAACChRadio4
        '
        Me.NeroAACChRadio4.Location = New System.Drawing.Point(170, 42)
        Me.NeroAACChRadio4.Name = "NeroAACChRadio4"
        Me.NeroAACChRadio4.Size = New System.Drawing.Size(70, 20)
        Me.NeroAACChRadio4.TabIndex = 4
        Me.NeroAACChRadio4.TabStop = True
        Me.NeroAACChRadio4.Text = "Source"
        Me.NeroAACChRadio4.UseVisualStyleBackColor = True
        '
        'SamplerateLabel
        '
        Me.SamplerateLabel.AutoSize = True
        Me.SamplerateLabel.Location = New System.Drawing.Point(8, 74)
        Me.SamplerateLabel.Name = "SamplerateLabel"
        Me.SamplerateLabel.TabIndex = 5
        Me.SamplerateLabel.Text = "Sample rate:"
        '
        'NeroAACSamplerateCombo
        '
        Me.NeroAACSamplerateCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.NeroAACSamplerateCombo.FormattingEnabled = True
        Me.NeroAACSamplerateCombo.Items.AddRange(New Object() {"8000", "11025", "12000", "16000", "22050", "24000", "32000", "44100", "48000"})
        Me.NeroAACSamplerateCombo.Location = New System.Drawing.Point(96, 71)
        Me.NeroAACSamplerateCombo.Name = "NeroAACSamplerateCombo"
        Me.NeroAACSamplerateCombo.Size = New System.Drawing.Size(80, 20)
        Me.NeroAACSamplerateCombo.TabIndex = 6
        '
        'NeroAACSamplerateCheck
        '
        Me.NeroAACSamplerateCheck.Location = New System.Drawing.Point(96, 97)
        Me.NeroAACSamplerateCheck.Name = "NeroAACSamplerateCheck"
        Me.NeroAACSamplerateCheck.Size = New System.Drawing.Size(120, 20)
        Me.NeroAACSamplerateCheck.TabIndex = 7
        Me.NeroAACSamplerateCheck.Text = "Same as source"
        Me.NeroAACSamplerateCheck.UseVisualStyleBackColor = True
        '
        'NeroAACNormalizerCheckBox
        '
        Me.NeroAACNormalizerCheckBox.Location = New System.Drawing.Point(8, 124)
        Me.NeroAACNormalizerCheckBox.Name = "NeroAACNormalizerCheckBox"
        Me.NeroAACNormalizerCheckBox.Size = New System.Drawing.Size(84, 20)
        Me.NeroAACNormalizerCheckBox.TabIndex = 8
        Me.NeroAACNormalizerCheckBox.Text = "Normalize"
        Me.NeroAACNormalizerCheckBox.UseVisualStyleBackColor = True
        '
        'NormalizerLabel
        '
        Me.NormalizerLabel.AutoSize = True
        Me.NormalizerLabel.Location = New System.Drawing.Point(96, 126)
        Me.NormalizerLabel.Name = "NormalizerLabel"
        Me.NormalizerLabel.TabIndex = 9
        Me.NormalizerLabel.Text = "Peak level (%):"
        '
        'NeroAACNormalizerUpDown
        '
        Me.NeroAACNormalizerUpDown.Location = New System.Drawing.Point(200, 124)
        Me.NeroAACNormalizerUpDown.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NeroAACNormalizerUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NeroAACNormalizerUpDown.Name = "NeroAACNormalizerUpDown"
        Me.NeroAACNormalizerUpDown.Size = New System.Drawing.Size(60, 19)
        Me.NeroAACNormalizerUpDown.TabIndex = 10
        Me.NeroAACNormalizerUpDown.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'FilenameExtensionLabel
        '
        Me.FilenameExtensionLabel.AutoSize = True
        Me.FilenameExtensionLabel.Location = New System.Drawing.Point(8, 160)
        Me.FilenameExtensionLabel.Name = "FilenameExtensionLabel"
        Me.FilenameExtensionLabel.TabIndex = 11
        Me.FilenameExtensionLabel.Text = "Extension:"
        '
        'NeroAACFilenameExtensionCombo
        '
        Me.NeroAACFilenameExtensionCombo.FormattingEnabled = True
        Me.NeroAACFilenameExtensionCombo.Items.AddRange(New Object() {"m4a", "mp4"})
        Me.NeroAACFilenameExtensionCombo.Location = New System.Drawing.Point(96, 157)
        Me.NeroAACFilenameExtensionCombo.Name = "NeroAACFilenameExtensionCombo"
        Me.NeroAACFilenameExtensionCombo.Size = New System.Drawing.Size(60, 20)
        Me.NeroAACFilenameExtensionCombo.TabIndex = 12
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.NeroAACReSultValue)
        Me.GroupBox2.Controls.Add(Me.NeroAACReSultFFmpegValue)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 212)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(566, 76)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.Text = "Preview"
        '
        'NeroAACReSultValue
        '
        Me.NeroAACReSultValue.Location = New System.Drawing.Point(8, 20)
        Me.NeroAACReSultValue.Name = "NeroAACReSultValue"
        Me.NeroAACReSultValue.ReadOnly = True
        Me.NeroAACReSultValue.Size = New System.Drawing.Size(550, 19)
        Me.NeroAACReSultValue.TabIndex = 0
        Me.NeroAACReSultValue.Text = ""
        '
        'NeroAACReSultFFmpegValue
        '
        Me.NeroAACReSultFFmpegValue.Location = New System.Drawing.Point(8, 46)
        Me.NeroAACReSultFFmpegValue.Name = "NeroAACReSultFFmpegValue"
        Me.NeroAACReSultFFmpegValue.ReadOnly = True
        Me.NeroAACReSultFFmpegValue.Size = New System.Drawing.Size(550, 19)
        Me.NeroAACReSultFFmpegValue.TabIndex = 1
        Me.NeroAACReSultFFmpegValue.Text = ""
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.NeroAACRSProfile)
        Me.Panel7.Controls.Add(Me.NeroAACRSBitrateQ)
        Me.Panel7.Controls.Add(Me.NeroAACRSFCh)
        Me.Panel7.Controls.Add(Me.NeroAACRSFSamplerate)
        Me.Panel7.Controls.Add(Me.NeroAACRSNormalizer)
        Me.Panel7.Location = New System.Drawing.Point(6, 300)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(566, 28)
        Me.Panel7.TabIndex = 3
        Me.Panel7.Visible = False
        '
        'NeroAACRSProfile
        '
        Me.NeroAACRSProfile.Location = New System.Drawing.Point(4, 4)
        Me.NeroAACRSProfile.Name = "NeroAACRSProfile"
        Me.NeroAACRSProfile.Size = New System.Drawing.Size(100, 19)
        Me.NeroAACRSProfile.TabIndex = 0
        Me.NeroAACRSProfile.Text = ""
        Me.NeroAACRSProfile.Visible = False
        '
        'NeroAACRSBitrateQ
        '
        Me.NeroAACRSBitrateQ.Location = New System.Drawing.Point(112, 4)
        Me.NeroAACRSBitrateQ.Name = "NeroAACRSBitrateQ"
        Me.NeroAACRSBitrateQ.Size = New System.Drawing.Size(100, 19)
        Me.NeroAACRSBitrateQ.TabIndex = 1
        Me.NeroAACRSBitrateQ.Text = ""
        Me.NeroAACRSBitrateQ.Visible = False
        '
        'NeroAACRSFCh
        '
        Me.NeroAACRSFCh.Location = New System.Drawing.Point(220, 4)
        Me.NeroAACRSFCh.Name = "NeroAACRSFCh"
        Me.NeroAACRSFCh.Size = New System.Drawing.Size(100, 19)
        Me.NeroAACRSFCh.TabIndex = 2
        Me.NeroAACRSFCh.Text = ""
        Me.NeroAACRSFCh.Visible = False
        '
        'NeroAACRSFSamplerate
        '
        Me.NeroAACRSFSamplerate.Location = New System.Drawing.Point(328, 4)
        Me.NeroAACRSFSamplerate.Name = "NeroAACRSFSamplerate"
        Me.NeroAACRSFSamplerate.Size = New System.Drawing.Size(100, 19)
        Me.NeroAACRSFSamplerate.TabIndex = 3
        Me.NeroAACRSFSamplerate.Text = ""
        Me.NeroAACRSFSamplerate.Visible = False
        '
        'NeroAACRSNormalizer
        '
        Me.NeroAACRSNormalizer.Location = New System.Drawing.Point(436, 4)
        Me.NeroAACRSNormalizer.Name = "NeroAACRSNormalizer"
        Me.NeroAACRSNormalizer.Size = New System.Drawing.Size(100, 19)
        Me.NeroAACRSNormalizer.TabIndex = 4
        Me.NeroAACRSNormalizer.Text = ""
        Me.NeroAACRSNormalizer.Visible = False
        '
        'NeroAACEncodingStartBTN
        '
        Me.NeroAACEncodingStartBTN.Location = New System.Drawing.Point(488, 330)
        Me.NeroAACEncodingStartBTN.Name = "NeroAACEncodingStartBTN"
        Me.NeroAACEncodingStartBTN.Size = New System.Drawing.Size(84, 23)
        Me.NeroAACEncodingStartBTN.TabIndex = 4
        Me.NeroAACEncodingStartBTN.Text = "Start"
        Me.NeroAACEncodingStartBTN.UseVisualStyleBackColor = True
        Me.NeroAACEncodingStartBTN.Visible = False
        '
        'BitrateModeLabel3
        '
        Me.BitrateModeLabel3.AutoSize = True
        Me.BitrateModeLabel3.Location = New System.Drawing.Point(12, 12)
        Me.BitrateModeLabel3.Name = "BitrateModeLabel3"
        Me.BitrateModeLabel3.TabIndex = 0
        Me.BitrateModeLabel3.Text = "Bitrate mode:"
        '
        'VorbisBitrateMode
        '
        Me.VorbisBitrateMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VorbisBitrateMode.FormattingEnabled = True
        Me.VorbisBitrateMode.Items.AddRange(New Object() {"Quality", "Bitrate", "Bitrate (min/max)"})
        Me.VorbisBitrateMode.Location = New System.Drawing.Point(120, 9)
        Me.VorbisBitrateMode.Name = "VorbisBitrateMode"
        Me.VorbisBitrateMode.Size = New System.Drawing.Size(150, 20)
        Me.VorbisBitrateMode.TabIndex = 1
        '
        'BitrateLabel3
        '
        Me.BitrateLabel3.AutoSize = True
        Me.BitrateLabel3.Location = New System.Drawing.Point(12, 40)
        Me.BitrateLabel3.Name = "BitrateLabel3"
        Me.BitrateLabel3.TabIndex = 2
        Me.BitrateLabel3.Text = "Bitrate (kbps):"
        '
        'VorbisBitrateBox
        '
        Me.VorbisBitrateBox.FormattingEnabled = True
        Me.VorbisBitrateBox.Items.AddRange(New Object() {"32", "48", "64", "80", "96", "112", "128", "160", "192", "224", "256", "320", "500"})
        Me.VorbisBitrateBox.Location = New System.Drawing.Point(120, 37)
        Me.VorbisBitrateBox.Name = "VorbisBitrateBox"
        Me.VorbisBitrateBox.Size = New System.Drawing.Size(70, 20)
        Me.VorbisBitrateBox.TabIndex = 3
        '
        'MinimumLabel
        '
        Me.MinimumLabel.AutoSize = True
        Me.MinimumLabel.Location = New System.Drawing.Point(12, 68)
        Me.MinimumLabel.Name = "MinimumLabel"
        Me.MinimumLabel.TabIndex = 4
        Me.MinimumLabel.Text = "Minimum:"
        '
        'VorbisMinimumBitrateBox
        '
        Me.VorbisMinimumBitrateBox.FormattingEnabled = True
        Me.VorbisMinimumBitrateBox.Items.AddRange(New Object() {"32", "48", "64", "80", "96", "112", "128", "160", "192", "224", "256", "320", "500"})
        Me.VorbisMinimumBitrateBox.Location = New System.Drawing.Point(120, 65)
        Me.VorbisMinimumBitrateBox.Name = "VorbisMinimumBitrateBox"
        Me.VorbisMinimumBitrateBox.Size = New System.Drawing.Size(70, 20)
        Me.VorbisMinimumBitrateBox.TabIndex = 5
        '
        'MaximumLabel
        '
        Me.MaximumLabel.AutoSize = True
        Me.MaximumLabel.Location = New System.Drawing.Point(12, 96)
        Me.MaximumLabel.Name = "MaximumLabel"
        Me.MaximumLabel.TabIndex = 6
        Me.MaximumLabel.Text = "Maximum:"
        '
        'VorbisMaximumBitrateBox
        '
        Me.VorbisMaximumBitrateBox.FormattingEnabled = True
        Me.VorbisMaximumBitrateBox.Items.AddRange(New Object() {"32", "48", "64", "80", "96", "112", "128", "160", "192", "224", "256", "320", "500"})
        Me.VorbisMaximumBitrateBox.Location = New System.Drawing.Point(120, 93)
        Me.VorbisMaximumBitrateBox.Name = "VorbisMaximumBitrateBox"
        Me.VorbisMaximumBitrateBox.Size = New System.Drawing.Size(70, 20)
        Me.VorbisMaximumBitrateBox.TabIndex = 7
        '
        'QLabel3
        '
        Me.QLabel3.AutoSize = True
        Me.QLabel3.Location = New System.Drawing.Point(12, 124)
        Me.QLabel3.Name = "QLabel3"
        Me.QLabel3.TabIndex = 8
        Me.QLabel3.Text = "Quality:"
        '
        'VorbisQUpDown
        '
        Me.VorbisQUpDown.DecimalPlaces = 2
        Me.VorbisQUpDown.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.VorbisQUpDown.Location = New System.Drawing.Point(120, 122)
        Me.VorbisQUpDown.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.VorbisQUpDown.Name = "VorbisQUpDown"
        Me.VorbisQUpDown.Size = New System.Drawing.Size(60, 19)
        Me.VorbisQUpDown.TabIndex = 9
        '
        'VorbisQScroll
        '
        Me.VorbisQScroll.LargeChange = 10
        Me.VorbisQScroll.Location = New System.Drawing.Point(12, 150)
        Me.VorbisQScroll.Maximum = 1000
        Me.VorbisQScroll.Name = "VorbisQScroll"
        Me.VorbisQScroll.Size = New System.Drawing.Size(264, 17)
        Me.VorbisQScroll.TabIndex = 10
        '
        'LowestLabel3
        '
        Me.LowestLabel3.AutoSize = True
        Me.LowestLabel3.Location = New System.Drawing.Point(12, 170)
        Me.LowestLabel3.Name = "LowestLabel3"
        Me.LowestLabel3.TabIndex = 11
        Me.LowestLabel3.Text = "Lowest"
        '
        'HighestLabel3
        '
        Me.HighestLabel3.AutoSize = True
        Me.HighestLabel3.Location = New System.Drawing.Point(232, 170)
        Me.HighestLabel3.Name = "HighestLabel3"
        Me.HighestLabel3.TabIndex = 12
        Me.HighestLabel3.Text = "Highest"
        '
        'ChLabel2
        '
        Me.ChLabel2.AutoSize = True
        Me.ChLabel2.Location = New System.Drawing.Point(300, 12)
        Me.ChLabel2.Name = "ChLabel2"
        Me.ChLabel2.TabIndex = 13
        Me.ChLabel2.Text = "Channels:"
        '
        'VorbisChRadio1
        '
        Me.VorbisChRadio1.Location = New System.Drawing.Point(400, 10)
        Me.VorbisChRadio1.Name = "VorbisChRadio1"
        Me.VorbisChRadio1.Size = New System.Drawing.Size(70, 20)
        Me.VorbisChRadio1.TabIndex = 14
        Me.VorbisChRadio1.TabStop = True
        Me.VorbisChRadio1.Text = "Mono"
        Me.VorbisChRadio1.UseVisualStyleBackColor = True
        '
        'VorbisChRadio2
        '
        Me.VorbisChRadio2.Location = New System.Drawing.Point(474, 10)
        Me.VorbisChRadio2.Name = "VorbisChRadio2"
        Me.VorbisChRadio2.Size = New System.Drawing.Size(70, 20)
        Me.VorbisChRadio2.TabIndex = 15
        Me.VorbisChRadio2.TabStop = True
        Me.VorbisChRadio2.Text = "Stereo"
        Me.VorbisChRadio2.UseVisualStyleBackColor = True
        '
        'VorbisChRadio3
        '
        Me.VorbisChRadio3.Location = New System.Drawing.Point(400, 32)
        Me.VorbisChRadio3.Name = "VorbisChRadio3"
        Me.VorbisChRadio3.Size = New System.Drawing.Size(70, 20)
        Me.VorbisChRadio3.TabIndex = 16
        Me.VorbisChRadio3.TabStop = True
        Me.VorbisChRadio3.Text = "5.1ch"
        Me.VorbisChRadio3.UseVisualStyleBackColor = True
        '
        'VorbisChRadio4
        '
        Me.VorbisChRadio4.Location = New System.Drawing.Point(474, 32)
        Me.VorbisChRadio4.Name = "VorbisChRadio4"
        Me.VorbisChRadio4.Size = New System.Drawing.Size(70, 20)
        Me.VorbisChRadio4.TabIndex = 17
        Me.VorbisChRadio4.TabStop = True
        Me.VorbisChRadio4.Text = "Source"
        Me.VorbisChRadio4.UseVisualStyleBackColor = True
        '
        'SamplerateLabel3
        '
        Me.SamplerateLabel3.AutoSize = True
        Me.SamplerateLabel3.Location = New System.Drawing.Point(300, 64)
        Me.SamplerateLabel3.Name = "SamplerateLabel3"
        Me.SamplerateLabel3.TabIndex = 18
        Me.SamplerateLabel3.Text = "Sample rate:"
        '
        'VorbisSamplerateCombo
        '
        Me.VorbisSamplerateCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VorbisSamplerateCombo.FormattingEnabled = True
        Me.VorbisSamplerateCombo.Items.AddRange(New Object() {"8000", "11025", "12000", "16000", "22050", "24000", "32000", "44100", "48000"})
        Me.VorbisSamplerateCombo.Location = New System.Drawing.Point(400, 61)
        Me.VorbisSamplerateCombo.Name = "VorbisSamplerateCombo"
        Me.VorbisSamplerateCombo.Size = New System.Drawing.Size(80, 20)
        Me.VorbisSamplerateCombo.TabIndex = 19
        '
        'VorbisSamplerateCheck
        '
        Me.VorbisSamplerateCheck.Location = New System.Drawing.Point(400, 87)
        Me.VorbisSamplerateCheck.Name = "VorbisSamplerateCheck"
        Me.VorbisSamplerateCheck.Size = New System.Drawing.Size(120, 20)
        Me.VorbisSamplerateCheck.TabIndex = 20
        Me.VorbisSamplerateCheck.Text = "Same as source"
        Me.VorbisSamplerateCheck.UseVisualStyleBackColor = True
        '
        'VorbisNormalizerCheckBox
        '
        Me.VorbisNormalizerCheckBox.Location = New System.Drawing.Point(300, 118)
        Me.VorbisNormalizerCheckBox.Name = "VorbisNormalizerCheckBox"
        Me.VorbisNormalizerCheckBox.Size = New System.Drawing.Size(120, 20)
        Me.VorbisNormalizerCheckBox.TabIndex = 21
        Me.VorbisNormalizerCheckBox.Text = "Normalize"
        Me.VorbisNormalizerCheckBox.UseVisualStyleBackColor = True
        '
        'NormalizerLabel3
        '
        Me.NormalizerLabel3.AutoSize = True
        Me.NormalizerLabel3.Location = New System.Drawing.Point(300, 144)
        Me.NormalizerLabel3.Name = "NormalizerLabel3"
        Me.NormalizerLabel3.TabIndex = 22
        Me.NormalizerLabel3.Text = "Peak level (%):"
        '
        'VorbisNormalizerUpDown
        '
        Me.VorbisNormalizerUpDown.Location = New System.Drawing.Point(400, 142)
        Me.VorbisNormalizerUpDown.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.VorbisNormalizerUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.VorbisNormalizerUpDown.Name = "VorbisNormalizerUpDown"
        Me.VorbisNormalizerUpDown.Size = New System.Drawing.Size(60, 19)
        Me.VorbisNormalizerUpDown.TabIndex = 23
        Me.VorbisNormalizerUpDown.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.VorbisReSultValue)
        Me.GroupBox3.Controls.Add(Me.VorbisReSultFFmpegValue)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 212)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(566, 76)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.Text = "Preview"
        '
        'VorbisReSultValue
        '
        Me.VorbisReSultValue.Location = New System.Drawing.Point(8, 20)
        Me.VorbisReSultValue.Name = "VorbisReSultValue"
        Me.VorbisReSultValue.ReadOnly = True
        Me.VorbisReSultValue.Size = New System.Drawing.Size(550, 19)
        Me.VorbisReSultValue.TabIndex = 0
        Me.VorbisReSultValue.Text = ""
        '
        'VorbisReSultFFmpegValue
        '
        Me.VorbisReSultFFmpegValue.Location = New System.Drawing.Point(8, 46)
        Me.VorbisReSultFFmpegValue.Name = "VorbisReSultFFmpegValue"
        Me.VorbisReSultFFmpegValue.ReadOnly = True
        Me.VorbisReSultFFmpegValue.Size = New System.Drawing.Size(550, 19)
        Me.VorbisReSultFFmpegValue.TabIndex = 1
        Me.VorbisReSultFFmpegValue.Text = ""
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.VorbisRSBitrateQ)
        Me.Panel9.Controls.Add(Me.VorbisRSFCh)
        Me.Panel9.Controls.Add(Me.VorbisRSFSamplerate)
        Me.Panel9.Controls.Add(Me.VorbisRSNormalizer)
        Me.Panel9.Location = New System.Drawing.Point(6, 300)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(566, 28)
        Me.Panel9.TabIndex = 25
        Me.Panel9.Visible = False
        '
        'VorbisRSBitrateQ
        '
        Me.VorbisRSBitrateQ.Location = New System.Drawing.Point(4, 4)
        Me.VorbisRSBitrateQ.Name = "VorbisRSBitrateQ"
        Me.VorbisRSBitrateQ.Size = New System.Drawing.Size(100, 19)
        Me.VorbisRSBitrateQ.TabIndex = 0
        Me.VorbisRSBitrateQ.Text = ""
        Me.VorbisRSBitrateQ.Visible = False
        '
        'VorbisRSFCh
        '
        Me.VorbisRSFCh.Location = New System.Drawing.Point(112, 4)
        Me.VorbisRSFCh.Name = "VorbisRSFCh"
        Me.VorbisRSFCh.Size = New System.Drawing.Size(100, 19)
        Me.VorbisRSFCh.TabIndex = 1
        Me.VorbisRSFCh.Text = ""
        Me.VorbisRSFCh.Visible = False
        '
        'VorbisRSFSamplerate
        '
        Me.VorbisRSFSamplerate.Location = New System.Drawing.Point(220, 4)
        Me.VorbisRSFSamplerate.Name = "VorbisRSFSamplerate"
        Me.VorbisRSFSamplerate.Size = New System.Drawing.Size(100, 19)
        Me.VorbisRSFSamplerate.TabIndex = 2
        Me.VorbisRSFSamplerate.Text = ""
        Me.VorbisRSFSamplerate.Visible = False
        '
        'VorbisRSNormalizer
        '
        Me.VorbisRSNormalizer.Location = New System.Drawing.Point(328, 4)
        Me.VorbisRSNormalizer.Name = "VorbisRSNormalizer"
        Me.VorbisRSNormalizer.Size = New System.Drawing.Size(100, 19)
        Me.VorbisRSNormalizer.TabIndex = 3
        Me.VorbisRSNormalizer.Text = ""
        Me.VorbisRSNormalizer.Visible = False
        '
        'VorbisEncodingStartBTN
        '
        Me.VorbisEncodingStartBTN.Location = New System.Drawing.Point(488, 330)
        Me.VorbisEncodingStartBTN.Name = "VorbisEncodingStartBTN"
        Me.VorbisEncodingStartBTN.Size = New System.Drawing.Size(84, 23)
        Me.VorbisEncodingStartBTN.TabIndex = 26
        Me.VorbisEncodingStartBTN.Text = "Start"
        Me.VorbisEncodingStartBTN.UseVisualStyleBackColor = True
        Me.VorbisEncodingStartBTN.Visible = False
        '
        'BitrateLabel4
        '
        Me.BitrateLabel4.AutoSize = True
        Me.BitrateLabel4.Location = New System.Drawing.Point(12, 12)
        Me.BitrateLabel4.Name = "BitrateLabel4"
        Me.BitrateLabel4.TabIndex = 0
        Me.BitrateLabel4.Text = "Bitrate (kbps):"
        '
        'FFmpegAC3BitrateBox
        '
        Me.FFmpegAC3BitrateBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FFmpegAC3BitrateBox.FormattingEnabled = True
        Me.FFmpegAC3BitrateBox.Items.AddRange(New Object() {"32", "40", "48", "56", "64", "80", "96", "112", "128", "160", "192", "224", "256", "320", "384", "448", "512", "576", "640"})
        Me.FFmpegAC3BitrateBox.Location = New System.Drawing.Point(120, 9)
        Me.FFmpegAC3BitrateBox.Name = "FFmpegAC3BitrateBox"
        Me.FFmpegAC3BitrateBox.Size = New System.Drawing.Size(70, 20)
        Me.FFmpegAC3BitrateBox.TabIndex = 1
        '
        'ChLabel3
        '
        Me.ChLabel3.AutoSize = True
        Me.ChLabel3.Location = New System.Drawing.Point(12, 40)
        Me.ChLabel3.Name = "ChLabel3"
        Me.ChLabel3.TabIndex = 2
        Me.ChLabel3.Text = "Channels:"
        '
        'FFmpegAC3ChRadio1
        '
        Me.FFmpegAC3ChRadio1.Location = New System.Drawing.Point(120, 38)
        Me.FFmpegAC3ChRadio1.Name = "FFmpegAC3ChRadio1"
        Me.FFmpegAC3ChRadio1.Size = New System.Drawing.Size(70, 20)
        Me.FFmpegAC3ChRadio1.TabIndex = 3
        Me.FFmpegAC3ChRadio1.TabStop = True
        Me.FFmpegAC3ChRadio1.Text = "Mono"
        Me.FFmpegAC3ChRadio1.UseVisualStyleBackColor = True
        '
        'FFmpegAC3ChRadio2
        '
        Me.FFmpegAC3ChRadio2.Location = New System.Drawing.Point(194, 38)
        Me.FFmpegAC3ChRadio2.Name = "FFmpegAC3ChRadio2"
        Me.FFmpegAC3ChRadio2.Size = New System.Drawing.Size(70, 20)
        Me.FFmpegAC3ChRadio2.TabIndex = 4
        Me.FFmpegAC3ChRadio2.TabStop = True
        Me.FFmpegAC3ChRadio2.Text = "Stereo"
        Me.FFmpegAC3ChRadio2.UseVisualStyleBackColor = True
        '
        'FFmpegAC3ChRadio3
        '
        Me.FFmpegAC3ChRadio3.Location = New System.Drawing.Point(120, 60)
        Me.FFmpegAC3ChRadio3.Name = "FFmpegAC3ChRadio3"
        Me.FFmpegAC3ChRadio3.Size = New System.Drawing.Size(70, 20)
        Me.FFmpegAC3ChRadio3.TabIndex = 5
        Me.FFmpegAC3ChRadio3.TabStop = True
        Me.FFmpegAC3ChRadio3.Text = "5.1ch"
        Me.FFmpegAC3ChRadio3.UseVisualStyleBackColor = True
        '
        'FFmpegAC3ChRadio4
        '
        Me.FFmpegAC3ChRadio4.Location = New System.Drawing.Point(194, 60)
        Me.FFmpegAC3ChRadio4.Name = "FFmpegAC3ChRadio4"
        Me.FFmpegAC3ChRadio4.Size = New System.Drawing.Size(70, 20)
        Me.FFmpegAC3ChRadio4.TabIndex = 6
        Me.FFmpegAC3ChRadio4.TabStop = True
        Me.FFmpegAC3ChRadio4.Text = "Source"
        Me.FFmpegAC3ChRadio4.UseVisualStyleBackColor = True
        '
        'SamplerateLabel4
        '
        Me.SamplerateLabel4.AutoSize = True
        Me.SamplerateLabel4.Location = New System.Drawing.Point(12, 92)
        Me.SamplerateLabel4.Name = "SamplerateLabel4"
        Me.SamplerateLabel4.TabIndex = 7
        Me.SamplerateLabel4.Text = "Sample rate:"
        '
        'FFmpegAC3SamplerateCombo
        '
        Me.FFmpegAC3SamplerateCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FFmpegAC3SamplerateCombo.FormattingEnabled = True
        Me.FFmpegAC3SamplerateCombo.Items.AddRange(New Object() {"32000", "44100", "48000"})
        Me.FFmpegAC3SamplerateCombo.Location = New System.Drawing.Point(120, 89)
        Me.FFmpegAC3SamplerateCombo.Name = "FFmpegAC3SamplerateCombo"
        Me.FFmpegAC3SamplerateCombo.Size = New System.Drawing.Size(80, 20)
        Me.FFmpegAC3SamplerateCombo.TabIndex = 8
        '
        'FFmpegAC3SamplerateCheck
        '
        Me.FFmpegAC3SamplerateCheck.Location = New System.Drawing.Point(120, 115)
        Me.FFmpegAC3SamplerateCheck.Name = "FFmpegAC3SamplerateCheck"
        Me.FFmpegAC3SamplerateCheck.Size = New System.Drawing.Size(120, 20)
        Me.FFmpegAC3SamplerateCheck.TabIndex = 9
        Me.FFmpegAC3SamplerateCheck.Text = "Same as source"
        Me.FFmpegAC3SamplerateCheck.UseVisualStyleBackColor = True
        '
        'FFmpegAC3NormalizerCheckBox
        '
        Me.FFmpegAC3NormalizerCheckBox.Location = New System.Drawing.Point(12, 146)
        Me.FFmpegAC3NormalizerCheckBox.Name = "FFmpegAC3NormalizerCheckBox"
        Me.FFmpegAC3NormalizerCheckBox.Size = New System.Drawing.Size(120, 20)
        Me.FFmpegAC3NormalizerCheckBox.TabIndex = 10
        Me.FFmpegAC3NormalizerCheckBox.Text = "Normalize"
        Me.FFmpegAC3NormalizerCheckBox.UseVisualStyleBackColor = True
        '
        'NormalizerLabel4
        '
        Me.NormalizerLabel4.AutoSize = True
        Me.NormalizerLabel4.Location = New System.Drawing.Point(12, 172)
        Me.NormalizerLabel4.Name = "NormalizerLabel4"
        Me.NormalizerLabel4.TabIndex = 11
        Me.NormalizerLabel4.Text = "Peak level (%):"
        '
        'FFmpegAC3NormalizerUpDown
        '
        Me.FFmpegAC3NormalizerUpDown.Location = New System.Drawing.Point(120, 170)
        Me.FFmpegAC3NormalizerUpDown.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.FFmpegAC3NormalizerUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FFmpegAC3NormalizerUpDown.Name = "FFmpegAC3NormalizerUpDown"
        Me.FFmpegAC3NormalizerUpDown.Size = New System.Drawing.Size(60, 19)
        Me.FFmpegAC3NormalizerUpDown.TabIndex = 12
        Me.FFmpegAC3NormalizerUpDown.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.FFmpegAC3ReSultFFmpegValue)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 212)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(566, 50)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.Text = "Preview"
        '
        'FFmpegAC3ReSultFFmpegValue
        '
        Me.FFmpegAC3ReSultFFmpegValue.Location = New System.Drawing.Point(8, 20)
        Me.FFmpegAC3ReSultFFmpegValue.Name = "FFmpegAC3ReSultFFmpegValue"
        Me.FFmpegAC3ReSultFFmpegValue.ReadOnly = True
        Me.FFmpegAC3ReSultFFmpegValue.Size = New System.Drawing.Size(550, 19)
        Me.FFmpegAC3ReSultFFmpegValue.TabIndex = 0
        Me.FFmpegAC3ReSultFFmpegValue.Text = ""
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.FFmpegAC3RSFBitrate)
        Me.Panel10.Controls.Add(Me.FFmpegAC3RSFCh)
        Me.Panel10.Controls.Add(Me.FFmpegAC3RSFSamplerate)
        Me.Panel10.Controls.Add(Me.FFmpegAC3RSNormalizer)
        Me.Panel10.Location = New System.Drawing.Point(6, 300)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(566, 28)
        Me.Panel10.TabIndex = 14
        Me.Panel10.Visible = False
        '
        'FFmpegAC3RSFBitrate
        '
        Me.FFmpegAC3RSFBitrate.Location = New System.Drawing.Point(4, 4)
        Me.FFmpegAC3RSFBitrate.Name = "FFmpegAC3RSFBitrate"
        Me.FFmpegAC3RSFBitrate.Size = New System.Drawing.Size(100, 19)
        Me.FFmpegAC3RSFBitrate.TabIndex = 0
        Me.FFmpegAC3RSFBitrate.Text = ""
        Me.FFmpegAC3RSFBitrate.Visible = False
        '
        'FFmpegAC3RSFCh
        '
        Me.FFmpegAC3RSFCh.Location = New System.Drawing.Point(112, 4)
        Me.FFmpegAC3RSFCh.Name = "FFmpegAC3RSFCh"
        Me.FFmpegAC3RSFCh.Size = New System.Drawing.Size(100, 19)
        Me.FFmpegAC3RSFCh.TabIndex = 1
        Me.FFmpegAC3RSFCh.Text = ""
        Me.FFmpegAC3RSFCh.Visible = False
        '
        'FFmpegAC3RSFSamplerate
        '
        Me.FFmpegAC3RSFSamplerate.Location = New System.Drawing.Point(220, 4)
        Me.FFmpegAC3RSFSamplerate.Name = "FFmpegAC3RSFSamplerate"
        Me.FFmpegAC3RSFSamplerate.Size = New System.Drawing.Size(100, 19)
        Me.FFmpegAC3RSFSamplerate.TabIndex = 2
        Me.FFmpegAC3RSFSamplerate.Text = ""
        Me.FFmpegAC3RSFSamplerate.Visible = False
        '
        'FFmpegAC3RSNormalizer
        '
        Me.FFmpegAC3RSNormalizer.Location = New System.Drawing.Point(328, 4)
        Me.FFmpegAC3RSNormalizer.Name = "FFmpegAC3RSNormalizer"
        Me.FFmpegAC3RSNormalizer.Size = New System.Drawing.Size(100, 19)
        Me.FFmpegAC3RSNormalizer.TabIndex = 3
        Me.FFmpegAC3RSNormalizer.Text = ""
        Me.FFmpegAC3RSNormalizer.Visible = False
        '
        'FFmpegAC3EncodingStartBTN
        '
        Me.FFmpegAC3EncodingStartBTN.Location = New System.Drawing.Point(488, 330)
        Me.FFmpegAC3EncodingStartBTN.Name = "FFmpegAC3EncodingStartBTN"
        Me.FFmpegAC3EncodingStartBTN.Size = New System.Drawing.Size(84, 23)
        Me.FFmpegAC3EncodingStartBTN.TabIndex = 15
        Me.FFmpegAC3EncodingStartBTN.Text = "Start"
        Me.FFmpegAC3EncodingStartBTN.UseVisualStyleBackColor = True
        Me.FFmpegAC3EncodingStartBTN.Visible = False
        '
        'BitrateLabel5
        '
        Me.BitrateLabel5.AutoSize = True
        Me.BitrateLabel5.Location = New System.Drawing.Point(12, 12)
        Me.BitrateLabel5.Name = "BitrateLabel5"
        Me.BitrateLabel5.TabIndex = 0
        Me.BitrateLabel5.Text = "Bitrate (kbps):"
        '
        'FFmpegMP2BitrateBox
        '
        Me.FFmpegMP2BitrateBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FFmpegMP2BitrateBox.FormattingEnabled = True
        Me.FFmpegMP2BitrateBox.Items.AddRange(New Object() {"32", "48", "56", "64", "80", "96", "112", "128", "160", "192", "224", "256", "320", "384"})
        Me.FFmpegMP2BitrateBox.Location = New System.Drawing.Point(120, 9)
        Me.FFmpegMP2BitrateBox.Name = "FFmpegMP2BitrateBox"
        Me.FFmpegMP2BitrateBox.Size = New System.Drawing.Size(70, 20)
        Me.FFmpegMP2BitrateBox.TabIndex = 1
        '
        'ChLabel4
        '
        Me.ChLabel4.AutoSize = True
        Me.ChLabel4.Location = New System.Drawing.Point(12, 40)
        Me.ChLabel4.Name = "ChLabel4"
        Me.ChLabel4.TabIndex = 2
        Me.ChLabel4.Text = "Channels:"
        '
        'FFmpegMP2ChRadio1
        '
        Me.FFmpegMP2ChRadio1.Location = New System.Drawing.Point(120, 38)
        Me.FFmpegMP2ChRadio1.Name = "FFmpegMP2ChRadio1"
        Me.FFmpegMP2ChRadio1.Size = New System.Drawing.Size(70, 20)
        Me.FFmpegMP2ChRadio1.TabIndex = 3
        Me.FFmpegMP2ChRadio1.TabStop = True
        Me.FFmpegMP2ChRadio1.Text = "Mono"
        Me.FFmpegMP2ChRadio1.UseVisualStyleBackColor = True
        '
        'FFmpegMP2ChRadio2
        '
        Me.FFmpegMP2ChRadio2.Location = New System.Drawing.Point(194, 38)
        Me.FFmpegMP2ChRadio2.Name = "FFmpegMP2ChRadio2"
        Me.FFmpegMP2ChRadio2.Size = New System.Drawing.Size(70, 20)
        Me.FFmpegMP2ChRadio2.TabIndex = 4
        Me.FFmpegMP2ChRadio2.TabStop = True
        Me.FFmpegMP2ChRadio2.Text = "Stereo"
        Me.FFmpegMP2ChRadio2.UseVisualStyleBackColor = True
        '
        'SamplerateLabel5
        '
        Me.SamplerateLabel5.AutoSize = True
        Me.SamplerateLabel5.Location = New System.Drawing.Point(12, 92)
        Me.SamplerateLabel5.Name = "SamplerateLabel5"
        Me.SamplerateLabel5.TabIndex = 5
        Me.SamplerateLabel5.Text = "Sample rate:"
        '
        'FFmpegMP2SamplerateCombo
        '
        Me.FFmpegMP2SamplerateCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FFmpegMP2SamplerateCombo.FormattingEnabled = True
        Me.FFmpegMP2SamplerateCombo.Items.AddRange(New Object() {"16000", "22050", "24000", "32000", "44100", "48000"})
        Me.FFmpegMP2SamplerateCombo.Location = New System.Drawing.Point(120, 89)
        Me.FFmpegMP2SamplerateCombo.Name = "FFmpegMP2SamplerateCombo"
        Me.FFmpegMP2SamplerateCombo.Size = New System.Drawing.Size(80, 20)
        Me.FFmpegMP2SamplerateCombo.TabIndex = 6
        '
        'FFmpegMP2SamplerateCheck
        '
        Me.FFmpegMP2SamplerateCheck.Location = New System.Drawing.Point(120, 115)
        Me.FFmpegMP2SamplerateCheck.Name = "FFmpegMP2SamplerateCheck"
        Me.FFmpegMP2SamplerateCheck.Size = New System.Drawing.Size(120, 20)
        Me.FFmpegMP2SamplerateCheck.TabIndex = 7
        Me.FFmpegMP2SamplerateCheck.Text = "Same as source"
        Me.FFmpegMP2SamplerateCheck.UseVisualStyleBackColor = True
        '
        'FFmpegMP2NormalizerCheckBox
        '
        Me.FFmpegMP2NormalizerCheckBox.Location = New System.Drawing.Point(12, 146)
        Me.FFmpegMP2NormalizerCheckBox.Name = "FFmpegMP2NormalizerCheckBox"
        Me.FFmpegMP2NormalizerCheckBox.Size = New System.Drawing.Size(120, 20)
        Me.FFmpegMP2NormalizerCheckBox.TabIndex = 8
        Me.FFmpegMP2NormalizerCheckBox.Text = "Normalize"
        Me.FFmpegMP2NormalizerCheckBox.UseVisualStyleBackColor = True
        '
        'NormalizerLabel5
        '
        Me.NormalizerLabel5.AutoSize = True
        Me.NormalizerLabel5.Location = New System.Drawing.Point(12, 172)
        Me.NormalizerLabel5.Name = "NormalizerLabel5"
        Me.NormalizerLabel5.TabIndex = 9
        Me.NormalizerLabel5.Text = "Peak level (%):"
        '
        'FFmpegMP2NormalizerUpDown
        '
        Me.FFmpegMP2NormalizerUpDown.Location = New System.Drawing.Point(120, 170)
        Me.FFmpegMP2NormalizerUpDown.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.FFmpegMP2NormalizerUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.FFmpegMP2NormalizerUpDown.Name = "FFmpegMP2NormalizerUpDown"
        Me.FFmpegMP2NormalizerUpDown.Size = New System.Drawing.Size(60, 19)
        Me.FFmpegMP2NormalizerUpDown.TabIndex = 10
        Me.FFmpegMP2NormalizerUpDown.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.FFmpegMP2ReSultFFmpegValue)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 212)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(566, 50)
        Me.GroupBox5.TabIndex = 11
        Me.GroupBox5.Text = "Preview"
        '
        'FFmpegMP2ReSultFFmpegValue
        '
        Me.FFmpegMP2ReSultFFmpegValue.Location = New System.Drawing.Point(8, 20)
        Me.FFmpegMP2ReSultFFmpegValue.Name = "FFmpegMP2ReSultFFmpegValue"
        Me.FFmpegMP2ReSultFFmpegValue.ReadOnly = True
        Me.FFmpegMP2ReSultFFmpegValue.Size = New System.Drawing.Size(550, 19)
        Me.FFmpegMP2ReSultFFmpegValue.TabIndex = 0
        Me.FFmpegMP2ReSultFFmpegValue.Text = ""
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.FFmpegMP2RSFBitrate)
        Me.Panel11.Controls.Add(Me.FFmpegMP2RSFCh)
        Me.Panel11.Controls.Add(Me.FFmpegMP2RSFSamplerate)
        Me.Panel11.Controls.Add(Me.FFmpegMP2RSNormalizer)
        Me.Panel11.Location = New System.Drawing.Point(6, 300)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(566, 28)
        Me.Panel11.TabIndex = 12
        Me.Panel11.Visible = False
        '
        'FFmpegMP2RSFBitrate
        '
        Me.FFmpegMP2RSFBitrate.Location = New System.Drawing.Point(4, 4)
        Me.FFmpegMP2RSFBitrate.Name = "FFmpegMP2RSFBitrate"
        Me.FFmpegMP2RSFBitrate.Size = New System.Drawing.Size(100, 19)
        Me.FFmpegMP2RSFBitrate.TabIndex = 0
        Me.FFmpegMP2RSFBitrate.Text = ""
        Me.FFmpegMP2RSFBitrate.Visible = False
        '
        'FFmpegMP2RSFCh
        '
        Me.FFmpegMP2RSFCh.Location = New System.Drawing.Point(112, 4)
        Me.FFmpegMP2RSFCh.Name = "FFmpegMP2RSFCh"
        Me.FFmpegMP2RSFCh.Size = New System.Drawing.Size(100, 19)
        Me.FFmpegMP2RSFCh.TabIndex = 1
        Me.FFmpegMP2RSFCh.Text = ""
        Me.FFmpegMP2RSFCh.Visible = False
        '
        'FFmpegMP2RSFSamplerate
        '
        Me.FFmpegMP2RSFSamplerate.Location = New System.Drawing.Point(220, 4)
        Me.FFmpegMP2RSFSamplerate.Name = "FFmpegMP2RSFSamplerate"
        Me.FFmpegMP2RSFSamplerate.Size = New System.Drawing.Size(100, 19)
        Me.FFmpegMP2RSFSamplerate.TabIndex = 2
        Me.FFmpegMP2RSFSamplerate.Text = ""
        Me.FFmpegMP2RSFSamplerate.Visible = False
        '
        'FFmpegMP2RSNormalizer
        '
        Me.FFmpegMP2RSNormalizer.Location = New System.Drawing.Point(328, 4)
        Me.FFmpegMP2RSNormalizer.Name = "FFmpegMP2RSNormalizer"
        Me.FFmpegMP2RSNormalizer.Size = New System.Drawing.Size(100, 19)
        Me.FFmpegMP2RSNormalizer.TabIndex = 3
        Me.FFmpegMP2RSNormalizer.Text = ""
        Me.FFmpegMP2RSNormalizer.Visible = False
        '
        'FFmpegMP2EncodingStartBTN
        '
        Me.FFmpegMP2EncodingStartBTN.Location = New System.Drawing.Point(488, 330)
        Me.FFmpegMP2EncodingStartBTN.Name = "FFmpegMP2EncodingStartBTN"
        Me.FFmpegMP2EncodingStartBTN.Size = New System.Drawing.Size(84, 23)
        Me.FFmpegMP2EncodingStartBTN.TabIndex = 13
        Me.FFmpegMP2EncodingStartBTN.Text = "Start"
        Me.FFmpegMP2EncodingStartBTN.UseVisualStyleBackColor = True
        Me.FFmpegMP2EncodingStartBTN.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ProgramPathGroupBox)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(600, 232)
        Me.Panel2.TabIndex = 0
        '
        'ProgramPathGroupBox
        '
        Me.ProgramPathGroupBox.Controls.Add(Me.Label4)
        Me.ProgramPathGroupBox.Controls.Add(Me.ffmpegTextBox)
        Me.ProgramPathGroupBox.Controls.Add(Me.offmpegBTN)
        Me.ProgramPathGroupBox.Controls.Add(Me.Label1)
        Me.ProgramPathGroupBox.Controls.Add(Me.lameTextBox)
        Me.ProgramPathGroupBox.Controls.Add(Me.olameBTN)
        Me.ProgramPathGroupBox.Controls.Add(Me.Label6)
        Me.ProgramPathGroupBox.Controls.Add(Me.neroaacencTextBox)
        Me.ProgramPathGroupBox.Controls.Add(Me.oneroaacencBTN)
        Me.ProgramPathGroupBox.Controls.Add(Me.Label7)
        Me.ProgramPathGroupBox.Controls.Add(Me.neroaacdecTextBox)
        Me.ProgramPathGroupBox.Controls.Add(Me.oneroaacdecBTN)
        Me.ProgramPathGroupBox.Controls.Add(Me.Label8)
        Me.ProgramPathGroupBox.Controls.Add(Me.neroaactagTextBox)
        Me.ProgramPathGroupBox.Controls.Add(Me.oneroaactagBTN)
        Me.ProgramPathGroupBox.Controls.Add(Me.Label2)
        Me.ProgramPathGroupBox.Controls.Add(Me.oggenc2TextBox)
        Me.ProgramPathGroupBox.Controls.Add(Me.ooggenc2BTN)
        Me.ProgramPathGroupBox.Controls.Add(Me.Label3)
        Me.ProgramPathGroupBox.Controls.Add(Me.normalizeTextBox)
        Me.ProgramPathGroupBox.Controls.Add(Me.normalizeBTN)
        Me.ProgramPathGroupBox.Location = New System.Drawing.Point(6, 6)
        Me.ProgramPathGroupBox.Name = "ProgramPathGroupBox"
        Me.ProgramPathGroupBox.Size = New System.Drawing.Size(588, 222)
        Me.ProgramPathGroupBox.TabIndex = 0
        Me.ProgramPathGroupBox.Text = "Program paths"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "ffmpeg"
        '
        'ffmpegTextBox
        '
        Me.ffmpegTextBox.Location = New System.Drawing.Point(100, 22)
        Me.ffmpegTextBox.Name = "ffmpegTextBox"
        Me.ffmpegTextBox.Size = New System.Drawing.Size(400, 19)
        Me.ffmpegTextBox.TabIndex = 1
        Me.ffmpegTextBox.Text = ""
        '
        'offmpegBTN
        '
        Me.offmpegBTN.Location = New System.Drawing.Point(506, 20)
        Me.offmpegBTN.Name = "offmpegBTN"
        Me.offmpegBTN.Size = New System.Drawing.Size(74, 23)
        Me.offmpegBTN.TabIndex = 2
        Me.offmpegBTN.Text = "..."
        Me.offmpegBTN.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "lame"
        '
        'lameTextBox
        '
        Me.lameTextBox.Location = New System.Drawing.Point(100, 50)
        Me.lameTextBox.Name = "lameTextBox"
        Me.lameTextBox.Size = New System.Drawing.Size(400, 19)
        Me.lameTextBox.TabIndex = 4
        Me.lameTextBox.Text = ""
        '
        'olameBTN
        '
        Me.olameBTN.Location = New System.Drawing.Point(506, 48)
        Me.olameBTN.Name = "olameBTN"
        Me.olameBTN.Size = New System.Drawing.Size(74, 23)
        Me.olameBTN.TabIndex = 5
        Me.olameBTN.Text = "..."
        Me.olameBTN.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "neroAacEnc"
        '
        'neroaacencTextBox
        '
        Me.neroaacencTextBox.Location = New System.Drawing.Point(100, 78)
        Me.neroaacencTextBox.Name = "neroaacencTextBox"
        Me.neroaacencTextBox.Size = New System.Drawing.Size(400, 19)
        Me.neroaacencTextBox.TabIndex = 7
        Me.neroaacencTextBox.Text = ""
        '
        'oneroaacencBTN
        '
        Me.oneroaacencBTN.Location = New System.Drawing.Point(506, 76)
        Me.oneroaacencBTN.Name = "oneroaacencBTN"
        Me.oneroaacencBTN.Size = New System.Drawing.Size(74, 23)
        Me.oneroaacencBTN.TabIndex = 8
        Me.oneroaacencBTN.Text = "..."
        Me.oneroaacencBTN.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "neroAacDec"
        '
        'neroaacdecTextBox
        '
        Me.neroaacdecTextBox.Location = New System.Drawing.Point(100, 106)
        Me.neroaacdecTextBox.Name = "neroaacdecTextBox"
        Me.neroaacdecTextBox.Size = New System.Drawing.Size(400, 19)
        Me.neroaacdecTextBox.TabIndex = 10
        Me.neroaacdecTextBox.Text = ""
        '
        'oneroaacdecBTN
        '
        Me.oneroaacdecBTN.Location = New System.Drawing.Point(506, 104)
        Me.oneroaacdecBTN.Name = "oneroaacdecBTN"
        Me.oneroaacdecBTN.Size = New System.Drawing.Size(74, 23)
        Me.oneroaacdecBTN.TabIndex = 11
        Me.oneroaacdecBTN.Text = "..."
        Me.oneroaacdecBTN.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 137)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "neroAacTag"
        '
        'neroaactagTextBox
        '
        Me.neroaactagTextBox.Location = New System.Drawing.Point(100, 134)
        Me.neroaactagTextBox.Name = "neroaactagTextBox"
        Me.neroaactagTextBox.Size = New System.Drawing.Size(400, 19)
        Me.neroaactagTextBox.TabIndex = 13
        Me.neroaactagTextBox.Text = ""
        '
        'oneroaactagBTN
        '
        Me.oneroaactagBTN.Location = New System.Drawing.Point(506, 132)
        Me.oneroaactagBTN.Name = "oneroaactagBTN"
        Me.oneroaactagBTN.Size = New System.Drawing.Size(74, 23)
        Me.oneroaactagBTN.TabIndex = 14
        Me.oneroaactagBTN.Text = "..."
        Me.oneroaactagBTN.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 165)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "oggenc2"
        '
        'oggenc2TextBox
        '
        Me.oggenc2TextBox.Location = New System.Drawing.Point(100, 162)
        Me.oggenc2TextBox.Name = "oggenc2TextBox"
        Me.oggenc2TextBox.Size = New System.Drawing.Size(400, 19)
        Me.oggenc2TextBox.TabIndex = 16
        Me.oggenc2TextBox.Text = ""
        '
        'ooggenc2BTN
        '
        Me.ooggenc2BTN.Location = New System.Drawing.Point(506, 160)
        Me.ooggenc2BTN.Name = "ooggenc2BTN"
        Me.ooggenc2BTN.Size = New System.Drawing.Size(74, 23)
        Me.ooggenc2BTN.TabIndex = 17
        Me.ooggenc2BTN.Text = "..."
        Me.ooggenc2BTN.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 193)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "normalize"
        '
        'normalizeTextBox
        '
        Me.normalizeTextBox.Location = New System.Drawing.Point(100, 190)
        Me.normalizeTextBox.Name = "normalizeTextBox"
        Me.normalizeTextBox.Size = New System.Drawing.Size(400, 19)
        Me.normalizeTextBox.TabIndex = 19
        Me.normalizeTextBox.Text = ""
        '
        'normalizeBTN
        '
        Me.normalizeBTN.Location = New System.Drawing.Point(506, 188)
        Me.normalizeBTN.Name = "normalizeBTN"
        Me.normalizeBTN.Size = New System.Drawing.Size(74, 23)
        Me.normalizeBTN.TabIndex = 20
        Me.normalizeBTN.Text = "..."
        Me.normalizeBTN.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.CPUPriorityGroupBox)
        Me.Panel3.Controls.Add(Me.LanguageGroupBox)
        Me.Panel3.Controls.Add(Me.InitializationGroupBox)
        Me.Panel3.Location = New System.Drawing.Point(0, 232)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(600, 60)
        Me.Panel3.TabIndex = 1
        '
        'CPUPriorityGroupBox
        '
        Me.CPUPriorityGroupBox.Controls.Add(Me.CPUPriorityList)
        Me.CPUPriorityGroupBox.Location = New System.Drawing.Point(6, 0)
        Me.CPUPriorityGroupBox.Name = "CPUPriorityGroupBox"
        Me.CPUPriorityGroupBox.Size = New System.Drawing.Size(180, 54)
        Me.CPUPriorityGroupBox.TabIndex = 0
        Me.CPUPriorityGroupBox.Text = "CPU priority"
        '
        'CPUPriorityList
        '
        Me.CPUPriorityList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CPUPriorityList.FormattingEnabled = True
        Me.CPUPriorityList.Items.AddRange(New Object() {"Idle", "Below Normal", "Normal", "Above Normal", "High", "Realtime"})
        Me.CPUPriorityList.Location = New System.Drawing.Point(8, 20)
        Me.CPUPriorityList.Name = "CPUPriorityList"
        Me.CPUPriorityList.Size = New System.Drawing.Size(164, 20)
        Me.CPUPriorityList.TabIndex = 0
        '
        'LanguageGroupBox
        '
        Me.LanguageGroupBox.Controls.Add(Me.LanguageCombo)
        Me.LanguageGroupBox.Controls.Add(Me.LanBTN)
        Me.LanguageGroupBox.Location = New System.Drawing.Point(192, 0)
        Me.LanguageGroupBox.Name = "LanguageGroupBox"
        Me.LanguageGroupBox.Size = New System.Drawing.Size(260, 54)
        Me.LanguageGroupBox.TabIndex = 1
        Me.LanguageGroupBox.Text = "Language"
        '
        'LanguageCombo
        '
        Me.LanguageCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LanguageCombo.FormattingEnabled = True
        Me.LanguageCombo.Location = New System.Drawing.Point(8, 20)
        Me.LanguageCombo.Name = "LanguageCombo"
        Me.LanguageCombo.Size = New System.Drawing.Size(160, 20)
        Me.LanguageCombo.TabIndex = 0
        '
        'LanBTN
        '
        Me.LanBTN.Location = New System.Drawing.Point(174, 18)
        Me.LanBTN.Name = "LanBTN"
        Me.LanBTN.Size = New System.Drawing.Size(78, 23)
        Me.LanBTN.TabIndex = 1
        Me.LanBTN.Text = "Refresh"
        Me.LanBTN.UseVisualStyleBackColor = True
        '
        'InitializationGroupBox
        '
        Me.InitializationGroupBox.Controls.Add(Me.ConDefBtn)
        Me.InitializationGroupBox.Location = New System.Drawing.Point(458, 0)
        Me.InitializationGroupBox.Name = "InitializationGroupBox"
        Me.InitializationGroupBox.Size = New System.Drawing.Size(136, 54)
        Me.InitializationGroupBox.TabIndex = 2
        Me.InitializationGroupBox.Text = "Initialization"
        '
        'ConDefBtn
        '
        Me.ConDefBtn.Location = New System.Drawing.Point(8, 18)
        Me.ConDefBtn.Name = "ConDefBtn"
        Me.ConDefBtn.Size = New System.Drawing.Size(120, 23)
        Me.ConDefBtn.TabIndex = 0
        Me.ConDefBtn.Text = "Default"
        Me.ConDefBtn.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.EncDef)
        Me.Panel4.Location = New System.Drawing.Point(0, 292)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(600, 62)
        Me.Panel4.TabIndex = 2
        '
        'EncDef
        '
        Me.EncDef.Controls.Add(Me.LAMEMP3DefBtn)
        Me.EncDef.Controls.Add(Me.NeroAACDefBtn)
        Me.EncDef.Controls.Add(Me.VorbisDefBtn)
        Me.EncDef.Controls.Add(Me.FFmpegAC3DefBtn)
        Me.EncDef.Controls.Add(Me.FFmpegMP2DefBtn)
        Me.EncDef.Location = New System.Drawing.Point(6, 0)
        Me.EncDef.Name = "EncDef"
        Me.EncDef.Size = New System.Drawing.Size(588, 54)
        Me.EncDef.TabIndex = 0
        Me.EncDef.Text = "Encoder defaults"
        '
        'LAMEMP3DefBtn
        '
        Me.LAMEMP3DefBtn.Location = New System.Drawing.Point(8, 20)
        Me.LAMEMP3DefBtn.Name = "LAMEMP3DefBtn"
        Me.LAMEMP3DefBtn.Size = New System.Drawing.Size(108, 23)
        Me.LAMEMP3DefBtn.TabIndex = 0
        Me.LAMEMP3DefBtn.Text = "LAME MP3"
        Me.LAMEMP3DefBtn.UseVisualStyleBackColor = True
        '
        'NeroAACDefBtn
        '
        Me.NeroAACDefBtn.Location = New System.Drawing.Point(122, 20)
        Me.NeroAACDefBtn.Name = "NeroAACDefBtn"
        Me.NeroAACDefBtn.Size = New System.Drawing.Size(108, 23)
        Me.NeroAACDefBtn.TabIndex = 1
        Me.NeroAACDefBtn.Text = "Nero AAC"
        Me.NeroAACDefBtn.UseVisualStyleBackColor = True
        '
        'VorbisDefBtn
        '
        Me.VorbisDefBtn.Location = New System.Drawing.Point(236, 20)
        Me.VorbisDefBtn.Name = "VorbisDefBtn"
        Me.VorbisDefBtn.Size = New System.Drawing.Size(108, 23)
        Me.VorbisDefBtn.TabIndex = 2
        Me.VorbisDefBtn.Text = "Vorbis"
        Me.VorbisDefBtn.UseVisualStyleBackColor = True
        '
        'FFmpegAC3DefBtn
        '
        Me.FFmpegAC3DefBtn.Location = New System.Drawing.Point(350, 20)
        Me.FFmpegAC3DefBtn.Name = "FFmpegAC3DefBtn"
        Me.FFmpegAC3DefBtn.Size = New System.Drawing.Size(108, 23)
        Me.FFmpegAC3DefBtn.TabIndex = 3
        Me.FFmpegAC3DefBtn.Text = "FFmpeg AC-3"
        Me.FFmpegAC3DefBtn.UseVisualStyleBackColor = True
        '
        'FFmpegMP2DefBtn
        '
        Me.FFmpegMP2DefBtn.Location = New System.Drawing.Point(464, 20)
        Me.FFmpegMP2DefBtn.Name = "FFmpegMP2DefBtn"
        Me.FFmpegMP2DefBtn.Size = New System.Drawing.Size(108, 23)
        Me.FFmpegMP2DefBtn.TabIndex = 4
        Me.FFmpegMP2DefBtn.Text = "FFmpeg MP2"
        Me.FFmpegMP2DefBtn.UseVisualStyleBackColor = True
        '
        'EncGroBox
        '
        Me.EncGroBox.Controls.Add(Me.Panel5)
        Me.EncGroBox.Controls.Add(Me.Label18)
        Me.EncGroBox.Controls.Add(Me.INFORECEIVETEXT)
        Me.EncGroBox.Controls.Add(Me.ResumeSuspendPN)
        Me.EncGroBox.Controls.Add(Me.FileGB)
        Me.EncGroBox.Location = New System.Drawing.Point(6, 6)
        Me.EncGroBox.Name = "EncGroBox"
        Me.EncGroBox.Size = New System.Drawing.Size(588, 392)
        Me.EncGroBox.TabIndex = 0
        Me.EncGroBox.Text = ""
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label17)
        Me.Panel5.Controls.Add(Me.EncFileName)
        Me.Panel5.Location = New System.Drawing.Point(8, 16)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(572, 22)
        Me.Panel5.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(0, 4)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "File:"
        '
        'EncFileName
        '
        Me.EncFileName.AutoSize = True
        Me.EncFileName.Location = New System.Drawing.Point(40, 4)
        Me.EncFileName.Name = "EncFileName"
        Me.EncFileName.TabIndex = 1
        Me.EncFileName.Text = "-"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 42)
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Log:"
        '
        'INFORECEIVETEXT
        '
        Me.INFORECEIVETEXT.Location = New System.Drawing.Point(8, 58)
        Me.INFORECEIVETEXT.Name = "INFORECEIVETEXT"
        Me.INFORECEIVETEXT.ReadOnly = True
        Me.INFORECEIVETEXT.Size = New System.Drawing.Size(572, 268)
        Me.INFORECEIVETEXT.TabIndex = 2
        Me.INFORECEIVETEXT.Text = ""
        '
        'ResumeSuspendPN
        '
        Me.ResumeSuspendPN.Controls.Add(Me.SuspendBTN)
        Me.ResumeSuspendPN.Controls.Add(Me.ResumeBTN)
        Me.ResumeSuspendPN.Controls.Add(Me.OpenSFolderBTN)
        Me.ResumeSuspendPN.Location = New System.Drawing.Point(8, 334)
        Me.ResumeSuspendPN.Name = "ResumeSuspendPN"
        Me.ResumeSuspendPN.Size = New System.Drawing.Size(572, 50)
        Me.ResumeSuspendPN.TabIndex = 3
        '
        'SuspendBTN
        '
        Me.SuspendBTN.Enabled = False
        Me.SuspendBTN.Location = New System.Drawing.Point(0, 8)
        Me.SuspendBTN.Name = "SuspendBTN"
        Me.SuspendBTN.Size = New System.Drawing.Size(90, 25)
        Me.SuspendBTN.TabIndex = 0
        Me.SuspendBTN.Text = "Suspend"
        Me.SuspendBTN.UseVisualStyleBackColor = True
        '
        'ResumeBTN
        '
        Me.ResumeBTN.Enabled = False
        Me.ResumeBTN.Location = New System.Drawing.Point(96, 8)
        Me.ResumeBTN.Name = "ResumeBTN"
        Me.ResumeBTN.Size = New System.Drawing.Size(90, 25)
        Me.ResumeBTN.TabIndex = 1
        Me.ResumeBTN.Text = "Resume"
        Me.ResumeBTN.UseVisualStyleBackColor = True
        '
        'OpenSFolderBTN
        '
        Me.OpenSFolderBTN.Location = New System.Drawing.Point(452, 8)
        Me.OpenSFolderBTN.Name = "OpenSFolderBTN"
        Me.OpenSFolderBTN.Size = New System.Drawing.Size(120, 25)
        Me.OpenSFolderBTN.TabIndex = 2
        Me.OpenSFolderBTN.Text = "Open folder"
        Me.OpenSFolderBTN.UseVisualStyleBackColor = True
        '
        'FileGB
        '
        Me.FileGB.Controls.Add(Me.FileL)
        Me.FileGB.Controls.Add(Me.FilePB)
        Me.FileGB.Location = New System.Drawing.Point(8, 330)
        Me.FileGB.Name = "FileGB"
        Me.FileGB.Size = New System.Drawing.Size(572, 56)
        Me.FileGB.TabIndex = 4
        Me.FileGB.Text = "Copying"
        Me.FileGB.Visible = False
        '
        'FileL
        '
        Me.FileL.AutoSize = True
        Me.FileL.Location = New System.Drawing.Point(8, 16)
        Me.FileL.Name = "FileL"
        Me.FileL.TabIndex = 0
        Me.FileL.Text = "-"
        '
        'FilePB
        '
        Me.FilePB.Location = New System.Drawing.Point(8, 32)
        Me.FilePB.Name = "FilePB"
        Me.FilePB.Size = New System.Drawing.Size(556, 16)
        Me.FilePB.TabIndex = 1
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.inputfile)
        Me.GroupBox9.Controls.Add(Me.OutPutFileName)
        Me.GroupBox9.Controls.Add(Me.hProcess)
        Me.GroupBox9.Controls.Add(Me.hThread)
        Me.GroupBox9.Controls.Add(Me.EncodingFinish)
        Me.GroupBox9.Controls.Add(Me.EncodingStop)
        Me.GroupBox9.Controls.Add(Me.OutputFolderErrFS)
        Me.GroupBox9.Controls.Add(Me.OutputFolderErrFN)
        Me.GroupBox9.Controls.Add(Me.ExitMsg)
        Me.GroupBox9.Controls.Add(Me.OFDFilterSupport)
        Me.GroupBox9.Controls.Add(Me.OFDFilterVideo)
        Me.GroupBox9.Controls.Add(Me.OFDFilterAudio)
        Me.GroupBox9.Controls.Add(Me.OFDFilterAll)
        Me.GroupBox9.Controls.Add(Me.FontNameV)
        Me.GroupBox9.Controls.Add(Me.FontSizeV)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(588, 100)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.Text = ""
        Me.GroupBox9.Visible = False
        '
        'inputfile
        '
        Me.inputfile.Location = New System.Drawing.Point(4, 16)
        Me.inputfile.Name = "inputfile"
        Me.inputfile.Size = New System.Drawing.Size(110, 19)
        Me.inputfile.TabIndex = 0
        Me.inputfile.Text = ""
        Me.inputfile.Visible = False
        '
        'OutPutFileName
        '
        Me.OutPutFileName.Location = New System.Drawing.Point(120, 16)
        Me.OutPutFileName.Name = "OutPutFileName"
        Me.OutPutFileName.Size = New System.Drawing.Size(110, 19)
        Me.OutPutFileName.TabIndex = 1
        Me.OutPutFileName.Text = ""
        Me.OutPutFileName.Visible = False
        '
        'hProcess
        '
        Me.hProcess.Location = New System.Drawing.Point(236, 16)
        Me.hProcess.Name = "hProcess"
        Me.hProcess.Size = New System.Drawing.Size(110, 19)
        Me.hProcess.TabIndex = 2
        Me.hProcess.Text = ""
        Me.hProcess.Visible = False
        '
        'hThread
        '
        Me.hThread.Location = New System.Drawing.Point(352, 16)
        Me.hThread.Name = "hThread"
        Me.hThread.Size = New System.Drawing.Size(110, 19)
        Me.hThread.TabIndex = 3
        Me.hThread.Text = ""
        Me.hThread.Visible = False
        '
        'EncodingFinish
        '
        Me.EncodingFinish.Location = New System.Drawing.Point(468, 16)
        Me.EncodingFinish.Name = "EncodingFinish"
        Me.EncodingFinish.Size = New System.Drawing.Size(110, 19)
        Me.EncodingFinish.TabIndex = 4
        Me.EncodingFinish.Text = "Encoding finished."
        Me.EncodingFinish.Visible = False
        '
        'EncodingStop
        '
        Me.EncodingStop.Location = New System.Drawing.Point(4, 42)
        Me.EncodingStop.Name = "EncodingStop"
        Me.EncodingStop.Size = New System.Drawing.Size(110, 19)
        Me.EncodingStop.TabIndex = 5
        Me.EncodingStop.Text = "Encoding stopped."
        Me.EncodingStop.Visible = False
        '
        'OutputFolderErrFS
        '
        Me.OutputFolderErrFS.Location = New System.Drawing.Point(120, 42)
        Me.OutputFolderErrFS.Name = "OutputFolderErrFS"
        Me.OutputFolderErrFS.Size = New System.Drawing.Size(110, 19)
        Me.OutputFolderErrFS.TabIndex = 6
        Me.OutputFolderErrFS.Text = "Choose an output folder first."
        Me.OutputFolderErrFS.Visible = False
        '
        'OutputFolderErrFN
        '
        Me.OutputFolderErrFN.Location = New System.Drawing.Point(236, 42)
        Me.OutputFolderErrFN.Name = "OutputFolderErrFN"
        Me.OutputFolderErrFN.Size = New System.Drawing.Size(110, 19)
        Me.OutputFolderErrFN.TabIndex = 7
        Me.OutputFolderErrFN.Text = "The output folder does not exist."
        Me.OutputFolderErrFN.Visible = False
        '
        'ExitMsg
        '
        Me.ExitMsg.Location = New System.Drawing.Point(352, 42)
        Me.ExitMsg.Name = "ExitMsg"
        Me.ExitMsg.Size = New System.Drawing.Size(110, 19)
        Me.ExitMsg.TabIndex = 8
        Me.ExitMsg.Text = "Encoding is running. Stop it before closing the window."
        Me.ExitMsg.Visible = False
        '
        'OFDFilterSupport
        '
        Me.OFDFilterSupport.Location = New System.Drawing.Point(468, 42)
        Me.OFDFilterSupport.Name = "OFDFilterSupport"
        Me.OFDFilterSupport.Size = New System.Drawing.Size(110, 19)
        Me.OFDFilterSupport.TabIndex = 9
        Me.OFDFilterSupport.Text = "Supported files"
        Me.OFDFilterSupport.Visible = False
        '
        'OFDFilterVideo
        '
        Me.OFDFilterVideo.Location = New System.Drawing.Point(4, 68)
        Me.OFDFilterVideo.Name = "OFDFilterVideo"
        Me.OFDFilterVideo.Size = New System.Drawing.Size(110, 19)
        Me.OFDFilterVideo.TabIndex = 10
        Me.OFDFilterVideo.Text = "Video files"
        Me.OFDFilterVideo.Visible = False
        '
        'OFDFilterAudio
        '
        Me.OFDFilterAudio.Location = New System.Drawing.Point(120, 68)
        Me.OFDFilterAudio.Name = "OFDFilterAudio"
        Me.OFDFilterAudio.Size = New System.Drawing.Size(110, 19)
        Me.OFDFilterAudio.TabIndex = 11
        Me.OFDFilterAudio.Text = "Audio files"
        Me.OFDFilterAudio.Visible = False
        '
        'OFDFilterAll
        '
        Me.OFDFilterAll.Location = New System.Drawing.Point(236, 68)
        Me.OFDFilterAll.Name = "OFDFilterAll"
        Me.OFDFilterAll.Size = New System.Drawing.Size(110, 19)
        Me.OFDFilterAll.TabIndex = 12
        Me.OFDFilterAll.Text = "All files"
        Me.OFDFilterAll.Visible = False
        '
        'FontNameV
        '
        Me.FontNameV.Location = New System.Drawing.Point(352, 68)
        Me.FontNameV.Name = "FontNameV"
        Me.FontNameV.Size = New System.Drawing.Size(110, 19)
        Me.FontNameV.TabIndex = 13
        Me.FontNameV.Text = ""
        Me.FontNameV.Visible = False
        '
        'FontSizeV
        '
        Me.FontSizeV.Location = New System.Drawing.Point(468, 68)
        Me.FontSizeV.Name = "FontSizeV"
        Me.FontSizeV.Size = New System.Drawing.Size(110, 19)
        Me.FontSizeV.TabIndex = 14
        Me.FontSizeV.Text = ""
        Me.FontSizeV.Visible = False
        '
        'ProgramInfoGroupBox
        '
        Me.ProgramInfoGroupBox.Controls.Add(Me.VerInfoL)
        Me.ProgramInfoGroupBox.Controls.Add(Me.Label9)
        Me.ProgramInfoGroupBox.Controls.Add(Me.SiteLink)
        Me.ProgramInfoGroupBox.Controls.Add(Me.InfoTabControl)
        Me.ProgramInfoGroupBox.Location = New System.Drawing.Point(6, 6)
        Me.ProgramInfoGroupBox.Name = "ProgramInfoGroupBox"
        Me.ProgramInfoGroupBox.Size = New System.Drawing.Size(588, 392)
        Me.ProgramInfoGroupBox.TabIndex = 0
        Me.ProgramInfoGroupBox.Text = "Program info"
        '
        'VerInfoL
        '
        Me.VerInfoL.AutoSize = True
        Me.VerInfoL.Location = New System.Drawing.Point(10, 22)
        Me.VerInfoL.Name = "VerInfoL"
        Me.VerInfoL.TabIndex = 0
        Me.VerInfoL.Text = "DalreTix"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Web site:"
        '
        'SiteLink
        '
        Me.SiteLink.AutoSize = True
        Me.SiteLink.Location = New System.Drawing.Point(80, 46)
        Me.SiteLink.Name = "SiteLink"
        Me.SiteLink.TabIndex = 2
        Me.SiteLink.TabStop = True
        Me.SiteLink.Text = "http://www.audio-encoder-site.example"
        '
        'InfoTabControl
        '
        Me.InfoTabControl.Controls.Add(Me.License_TAB)
        Me.InfoTabControl.Controls.Add(Me.Special_Thanks_TAB)
        Me.InfoTabControl.Controls.Add(Me.Changelog_TAB)
        Me.InfoTabControl.Location = New System.Drawing.Point(10, 72)
        Me.InfoTabControl.Name = "InfoTabControl"
        Me.InfoTabControl.SelectedIndex = 0
        Me.InfoTabControl.Size = New System.Drawing.Size(568, 310)
        Me.InfoTabControl.TabIndex = 3
        '
        'License_TAB
        '
        Me.License_TAB.Controls.Add(Me.TextBox1)
        Me.License_TAB.Location = New System.Drawing.Point(4, 22)
        Me.License_TAB.Name = "License_TAB"
        Me.License_TAB.Padding = New System.Windows.Forms.Padding(3)
        Me.License_TAB.TabIndex = 0
        Me.License_TAB.Text = "License"
        Me.License_TAB.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = ""
        '
        'Special_Thanks_TAB
        '
        Me.Special_Thanks_TAB.Controls.Add(Me.TextBox2)
        Me.Special_Thanks_TAB.Location = New System.Drawing.Point(4, 22)
        Me.Special_Thanks_TAB.Name = "Special_Thanks_TAB"
        Me.Special_Thanks_TAB.Padding = New System.Windows.Forms.Padding(3)
        Me.Special_Thanks_TAB.TabIndex = 1
        Me.Special_Thanks_TAB.Text = "Special Thanks"
        Me.Special_Thanks_TAB.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox2.TabIndex = 0
        Me.TextBox2.Text = ""
        '
        'Changelog_TAB
        '
        Me.Changelog_TAB.Controls.Add(Me.TextBox3)
        Me.Changelog_TAB.Location = New System.Drawing.Point(4, 22)
        Me.Changelog_TAB.Name = "Changelog_TAB"
        Me.Changelog_TAB.Padding = New System.Windows.Forms.Padding(3)
        Me.Changelog_TAB.TabIndex = 2
        Me.Changelog_TAB.Text = "Changelog"
        Me.Changelog_TAB.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox3.TabIndex = 0
        Me.TextBox3.Text = ""
        '
        'FileListViewMenuStrip
        '
        Me.FileListViewMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddMenuItem, Me.RemoveMenuItem})
        Me.FileListViewMenuStrip.Name = "FileListViewMenuStrip"
        '
        'AddMenuItem
        '
        Me.AddMenuItem.Name = "AddMenuItem"
        Me.AddMenuItem.Text = "Add"
        '
        'RemoveMenuItem
        '
        Me.RemoveMenuItem.Name = "RemoveMenuItem"
        Me.RemoveMenuItem.Text = "Remove"
        '
        'ReSultTimer
        '
        Me.ReSultTimer.Enabled = True
        Me.ReSultTimer.Interval = 100
        '
        'InfoOuputTimer
        '
        Me.InfoOuputTimer.Interval = 10
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 480)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.FirstEncStrBtn)
        Me.Controls.Add(Me.EncStop)
        Me.Name = "MainForm"
        Me.Text = "DalreTix"
        CType(Me.FFmpegMP2NormalizerUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FFmpegAC3NormalizerUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VorbisNormalizerUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VorbisQUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NeroAACNormalizerUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NeroAACQUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LAMEMP3NormalizerUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LAMEMP3QUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FileListViewMenuStrip.ResumeLayout(False)
        Me.Changelog_TAB.ResumeLayout(False)
        Me.Changelog_TAB.PerformLayout()
        Me.Special_Thanks_TAB.ResumeLayout(False)
        Me.Special_Thanks_TAB.PerformLayout()
        Me.License_TAB.ResumeLayout(False)
        Me.License_TAB.PerformLayout()
        Me.InfoTabControl.ResumeLayout(False)
        Me.ProgramInfoGroupBox.ResumeLayout(False)
        Me.ProgramInfoGroupBox.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.FileGB.ResumeLayout(False)
        Me.FileGB.PerformLayout()
        Me.ResumeSuspendPN.ResumeLayout(False)
        Me.ResumeSuspendPN.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.EncGroBox.ResumeLayout(False)
        Me.EncGroBox.PerformLayout()
        Me.EncDef.ResumeLayout(False)
        Me.EncDef.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.InitializationGroupBox.ResumeLayout(False)
        Me.InitializationGroupBox.PerformLayout()
        Me.LanguageGroupBox.ResumeLayout(False)
        Me.LanguageGroupBox.PerformLayout()
        Me.CPUPriorityGroupBox.ResumeLayout(False)
        Me.CPUPriorityGroupBox.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ProgramPathGroupBox.ResumeLayout(False)
        Me.ProgramPathGroupBox.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.FFmpeg_MP2_TAB.ResumeLayout(False)
        Me.FFmpeg_MP2_TAB.PerformLayout()
        Me.FFmpeg_AC3_TAB.ResumeLayout(False)
        Me.FFmpeg_AC3_TAB.PerformLayout()
        Me.Vorbis_TAB.ResumeLayout(False)
        Me.Vorbis_TAB.PerformLayout()
        Me.Nero_AAC_TAB.ResumeLayout(False)
        Me.Nero_AAC_TAB.PerformLayout()
        Me.LAME_MP3_TAB.ResumeLayout(False)
        Me.LAME_MP3_TAB.PerformLayout()
        Me.CodecTabControl.ResumeLayout(False)
        Me.SaveFolderGroupBox.ResumeLayout(False)
        Me.SaveFolderGroupBox.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents NeroAACHEAACSAMINFO As System.Windows.Forms.Label
    Friend WithEvents NeroAACReSultFFmpegValue As System.Windows.Forms.TextBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents hProcess As System.Windows.Forms.TextBox
    Public WithEvents hThread As System.Windows.Forms.TextBox

    Public WithEvents InfoOuputTimer As System.Windows.Forms.Timer
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ResumeBTN As System.Windows.Forms.Button
    Friend WithEvents SuspendBTN As System.Windows.Forms.Button
    Friend WithEvents EncFileName As System.Windows.Forms.Label
    Friend WithEvents OpenSFolderBTN As System.Windows.Forms.Button
    Friend WithEvents FileListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents inputfile As System.Windows.Forms.TextBox
    Friend WithEvents OutPutFileName As System.Windows.Forms.TextBox
    Friend WithEvents RemoveBTN As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents EncStop As System.Windows.Forms.Button
    Friend WithEvents FirstEncStrBtn As System.Windows.Forms.Button

    Friend WithEvents CPUPriorityGroupBox As System.Windows.Forms.GroupBox
    Public WithEvents CPUPriorityList As System.Windows.Forms.ComboBox
    Friend WithEvents LanguageGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents FilenameExtensionLabel As System.Windows.Forms.Label

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents InitializationGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ConDefBtn As System.Windows.Forms.Button
    Friend WithEvents NeroAACDefBtn As System.Windows.Forms.Button
    Friend WithEvents RemoveAllBTN As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents ResumeSuspendPN As System.Windows.Forms.Panel

    Friend WithEvents EncodingFinish As System.Windows.Forms.TextBox
    Friend WithEvents EncodingStop As System.Windows.Forms.TextBox
    Friend WithEvents OutputFolderErrFN As System.Windows.Forms.TextBox
    Friend WithEvents OutputFolderErrFS As System.Windows.Forms.TextBox
    Friend WithEvents OFDFilterAudio As System.Windows.Forms.TextBox
    Friend WithEvents OFDFilterAll As System.Windows.Forms.TextBox


    Friend WithEvents LanguageCombo As System.Windows.Forms.ComboBox
    Friend WithEvents LanBTN As System.Windows.Forms.Button
    Friend WithEvents FontSizeV As System.Windows.Forms.TextBox
    Friend WithEvents FontNameV As System.Windows.Forms.TextBox
    Friend WithEvents VerInfoL As System.Windows.Forms.Label
    Friend WithEvents ExitMsg As System.Windows.Forms.TextBox

    Friend WithEvents NeroAACFilenameExtensionCombo As System.Windows.Forms.ComboBox
    Friend WithEvents CodecTabControl As System.Windows.Forms.TabControl
    Friend WithEvents Nero_AAC_TAB As System.Windows.Forms.TabPage
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LAME_MP3_TAB As System.Windows.Forms.TabPage
    Friend WithEvents BitrateLabel2 As System.Windows.Forms.Label
    Friend WithEvents LAMEMP3BitrateBox As System.Windows.Forms.ComboBox
    Friend WithEvents QLabel2 As System.Windows.Forms.Label
    Friend WithEvents LAMEMP3QUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents LAMEMP3QScroll As System.Windows.Forms.HScrollBar
    Friend WithEvents BitrateModeLabel2 As System.Windows.Forms.Label
End Class
