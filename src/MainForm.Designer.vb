Partial Class MainForm
    Inherits System.Windows.Forms.Form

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
