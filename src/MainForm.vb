' Declares the main window as a designer-built partial form, with its controls and the state
' fields the rest of the class shares. Every control is a WithEvents field, so methods can attach
' to its events through Handles clauses. The controls are text boxes, combo boxes, numeric
' spinners, a scroll bar, radio buttons, check boxes, file and folder dialogs, a timer and a
' progress bar. Beside them sit integer counters, four string fields, return codes for a
' CopyFileEx progress routine, kernel32 imports that pause and resume a thread by handle, and two
' Boolean flags.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' Stays Nothing until something assigns it, so any code that disposes it must check for
    ''' Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Because these fields are declared WithEvents, assigning a new control to one detaches its
    ''' Handles-bound methods from the old instance and attaches them to the new one; setting a
    ''' field to Nothing silences those handlers.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents AddBTN As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents SaveFolderGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents BrowseFolderBTN As System.Windows.Forms.Button
    Friend WithEvents outputfolder As System.Windows.Forms.TextBox
    Friend WithEvents NeroAACEncodingStartBTN As System.Windows.Forms.Button
    ''' <summary>
    ''' Each dialog instance keeps its own Filter and InitialDirectory, so this dialog and
    ''' OpenComponentDialog1 do not share browsing settings.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents NeroAACAACProfileCombo As System.Windows.Forms.ComboBox
    Friend WithEvents AACProfileLabel As System.Windows.Forms.Label
    Friend WithEvents NeroAACBitrateMode As System.Windows.Forms.ComboBox
    Friend WithEvents BitrateModeLabel As System.Windows.Forms.Label
    Friend WithEvents NeroAACBitrateBox As System.Windows.Forms.ComboBox
    Friend WithEvents BitrateLabel As System.Windows.Forms.Label
    Friend WithEvents QLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents NeroAACRSProfile As System.Windows.Forms.TextBox
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal while HScrollBar.Value is an Integer, so copying a value
    ''' between this spinner and NeroAACQScroll needs an explicit conversion; setting either outside
    ''' its Minimum to Maximum range throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents NeroAACQUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents NeroAACQScroll As System.Windows.Forms.HScrollBar
    Friend WithEvents NeroAACRSBitrateQ As System.Windows.Forms.TextBox
    Friend WithEvents ProgramPathGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents neroaactagTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents neroaacdecTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents neroaacencTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents OpenComponentDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents oneroaacdecBTN As System.Windows.Forms.Button
    Friend WithEvents oneroaacencBTN As System.Windows.Forms.Button
    Friend WithEvents oneroaactagBTN As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update controls
    ''' directly, but a long handler freezes the window until it returns.
    ''' </summary>
    Friend WithEvents ReSultTimer As System.Windows.Forms.Timer
    Friend WithEvents NeroAACReSultValue As System.Windows.Forms.TextBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents ProgramInfoGroupBox As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A LinkLabel opens nothing on its own; a click only raises LinkClicked, and whatever that
    ''' handler does is what happens.
    ''' </summary>
    Friend WithEvents SiteLink As System.Windows.Forms.LinkLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents offmpegBTN As System.Windows.Forms.Button
    Friend WithEvents ffmpegTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents OpenFolderBTN As System.Windows.Forms.Button
    Friend WithEvents SamplerateLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Radio buttons with AutoCheck on clear each other only when they share the same parent
    ''' container, so moving one of these four into another group box breaks their exclusivity.
    ''' </summary>
    Friend WithEvents NeroAACChRadio4 As System.Windows.Forms.RadioButton
    Friend WithEvents NeroAACChRadio3 As System.Windows.Forms.RadioButton
    Friend WithEvents NeroAACChRadio2 As System.Windows.Forms.RadioButton
    Friend WithEvents NeroAACChRadio1 As System.Windows.Forms.RadioButton
    Friend WithEvents ChLabel As System.Windows.Forms.Label
    Friend WithEvents NeroAACSamplerateCombo As System.Windows.Forms.ComboBox
    Friend WithEvents NormalizerLabel As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents NeroAACRSFSamplerate As System.Windows.Forms.TextBox
    Friend WithEvents NeroAACRSFCh As System.Windows.Forms.TextBox
    Friend WithEvents NeroAACSamplerateCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FFmpegMP2NormalizerCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LAMEMP3NormalizerCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents NeroAACNormalizerCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents VorbisNormalizerCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents normalizeBTN As System.Windows.Forms.Button
    Friend WithEvents normalizeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FFmpegAC3NormalizerUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents FFmpegMP2NormalizerUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents LAMEMP3NormalizerUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents NeroAACNormalizerUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents VorbisNormalizerUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents FFmpegAC3RSNormalizer As System.Windows.Forms.TextBox
    Friend WithEvents FFmpegMP2RSNormalizer As System.Windows.Forms.TextBox
    Friend WithEvents NeroAACRSNormalizer As System.Windows.Forms.TextBox
    Friend WithEvents LAMEMP3RSNormalizer As System.Windows.Forms.TextBox
    Friend WithEvents VorbisRSNormalizer As System.Windows.Forms.TextBox
    Friend WithEvents OFDFilterVideo As System.Windows.Forms.TextBox
    Friend WithEvents OFDFilterSupport As System.Windows.Forms.TextBox
    Friend WithEvents FileGB As System.Windows.Forms.GroupBox
    Friend WithEvents FileL As System.Windows.Forms.Label
    ''' <summary>
    ''' Assigning Value outside Minimum..Maximum throws, so a percentage from a copy progress
    ''' callback has to be clamped before it is set.
    ''' </summary>
    Friend WithEvents FilePB As System.Windows.Forms.ProgressBar
    Friend WithEvents Changelog_TAB As System.Windows.Forms.TabPage
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox

#End Region

    '*************************エンコード停止
    Private EncStopValue As Integer

    '************************エンコード数
    Private EncodingValue As Integer

    '**************************設定保存
    Private RzWidth, RzHeight, RzX, RzY As String

    '********************************************
    'ファイルコピープログレスバー用
    '********************************************
    ''' <summary>
    ''' Flag for CopyFileEx that records copy progress, so an interrupted copy can be restarted from
    ''' where it stopped rather than from the beginning.
    ''' </summary>
    Private Const COPY_FILE_RESTARTABLE As Long = 2
    ''' <summary>
    ''' Returning this from the progress routine tells CopyFileEx to keep copying and to go on
    ''' calling the routine.
    ''' </summary>
    Private Const PROGRESS_CONTINUE As Long = 0
    ''' <summary>
    ''' Returning this makes CopyFileEx stop, delete the partly written destination file and report
    ''' failure to its caller.
    ''' </summary>
    Private Const PROGRESS_CANCEL As Long = 1
    'DLL使用
    ''***************************************************************************
    ''スレッドサスペンド・レジューム
    ''***************************************************************************
    Private Declare Function SuspendThread Lib "kernel32" ( _
        ByVal hThread As Integer) As _
        Integer
    ''' <summary>
    ''' SuspendThread raises a thread's suspend count and ResumeThread lowers it. The thread runs
    ''' again only when the count is back at zero, so each suspend must be matched by exactly one
    ''' resume. Both calls return the previous count, or -1 on failure.
    ''' </summary>
    Private Declare Function ResumeThread Lib "kernel32" ( _
        ByVal hThread As Integer) As _
        Integer
    ''' <summary>
    ''' Both flags start False, so until code sets them, no copy is treated as cancelled or in
    ''' progress.
    ''' </summary>
    Private CopyCancel As Boolean
    Private CopyingNOW As Boolean

End Class
