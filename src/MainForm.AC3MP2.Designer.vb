Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents VorbisEncodingStartBTN As System.Windows.Forms.Button
    Friend WithEvents FFmpeg_AC3_TAB As System.Windows.Forms.TabPage
    Friend WithEvents FFmpegAC3ChRadio1 As System.Windows.Forms.RadioButton
    Friend WithEvents FFmpegAC3ChRadio2 As System.Windows.Forms.RadioButton
    Friend WithEvents ChLabel3 As System.Windows.Forms.Label
    Friend WithEvents FFmpegAC3ChRadio3 As System.Windows.Forms.RadioButton
    Friend WithEvents FFmpegAC3ChRadio4 As System.Windows.Forms.RadioButton
    Friend WithEvents FFmpegAC3SamplerateCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SamplerateLabel4 As System.Windows.Forms.Label
    Friend WithEvents BitrateLabel4 As System.Windows.Forms.Label
    Friend WithEvents NormalizerLabel4 As System.Windows.Forms.Label
    Friend WithEvents FFmpegAC3SamplerateCombo As System.Windows.Forms.ComboBox
    Friend WithEvents FFmpegAC3BitrateBox As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents FFmpegAC3ReSultFFmpegValue As System.Windows.Forms.TextBox
    Friend WithEvents FFmpegAC3RSFSamplerate As System.Windows.Forms.TextBox
    Friend WithEvents FFmpegAC3RSFCh As System.Windows.Forms.TextBox
    Friend WithEvents FFmpegAC3RSFBitrate As System.Windows.Forms.TextBox
    Friend WithEvents FFmpegAC3DefBtn As System.Windows.Forms.Button
    Friend WithEvents FFmpegAC3EncodingStartBTN As System.Windows.Forms.Button
    Friend WithEvents FFmpeg_MP2_TAB As System.Windows.Forms.TabPage
    Friend WithEvents FFmpegMP2ChRadio1 As System.Windows.Forms.RadioButton
    Friend WithEvents FFmpegMP2ChRadio2 As System.Windows.Forms.RadioButton
    Friend WithEvents ChLabel4 As System.Windows.Forms.Label
    Friend WithEvents FFmpegMP2SamplerateCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SamplerateLabel5 As System.Windows.Forms.Label
    Friend WithEvents BitrateLabel5 As System.Windows.Forms.Label
    Friend WithEvents NormalizerLabel5 As System.Windows.Forms.Label
    Friend WithEvents FFmpegMP2SamplerateCombo As System.Windows.Forms.ComboBox
    Friend WithEvents FFmpegMP2BitrateBox As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents FFmpegMP2RSFSamplerate As System.Windows.Forms.TextBox
    Friend WithEvents FFmpegMP2RSFCh As System.Windows.Forms.TextBox
    Friend WithEvents FFmpegMP2RSFBitrate As System.Windows.Forms.TextBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents FFmpegMP2ReSultFFmpegValue As System.Windows.Forms.TextBox
    Friend WithEvents FFmpegMP2DefBtn As System.Windows.Forms.Button
    Friend WithEvents FFmpegMP2EncodingStartBTN As System.Windows.Forms.Button
    Friend WithEvents InfoTabControl As System.Windows.Forms.TabControl
    Friend WithEvents License_TAB As System.Windows.Forms.TabPage
    Friend WithEvents Special_Thanks_TAB As System.Windows.Forms.TabPage
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents LAMEMP3RSSamplerate As System.Windows.Forms.TextBox
    Friend WithEvents INFORECEIVETEXT As System.Windows.Forms.RichTextBox
    Friend WithEvents EncGroBox As System.Windows.Forms.GroupBox
    Friend WithEvents FileListViewMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FFmpegAC3NormalizerCheckBox As System.Windows.Forms.CheckBox

End Class
