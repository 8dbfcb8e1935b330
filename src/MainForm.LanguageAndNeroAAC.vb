' Localizes the main form from an XML language file and runs one encoding job through the NeroAAC
' path. On a language change, one file is picked from the language folder under the startup path,
' or derived from the OS language when the first entry is selected, and each element's text is
' copied to the controls its name matches. The encode handler builds a chain of command lines: the
' input, copied to %temp%\DalreTix first if its name does not survive the ANSI code page, goes
' through ffmpeg to a 16-bit PCM WAV, then an optional normalize step, then the encoder, and the
' result is renamed into the output folder. The profile and bitrate-mode handlers build the
' command fragments NeroAACRSProfile and NeroAACRSBitrateQ and enable the matching controls.
' EncStopValue, CopyCancel and CopyingNOW are form state read or set here and shared with other
' handlers.
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.IO
Imports System.Management
Imports Microsoft.Win32
Imports System.Xml
Imports System.Security.Permissions
Imports System.Drawing.Text
Imports System.IO.Ports
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "On Initialized"

#Region "Change Language"
    ''' <summary>
    ''' Chooses a language file path, then streams through the XML with a forward-only reader,
    ''' matching each element name against a fixed set of names and writing the element's text
    ''' content into one or more controls. Element names it does not know are ignored.
    ''' </summary>
    Private Sub LanguageCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LanguageCombo.SelectedIndexChanged
        Dim CultureFile As String
        Dim TempLCID As Integer
        Dim PresentTemp As String
        ' The WMI class Win32_OperatingSystem is queried up front. Its instances are only read
        ' when automatic detection is selected.
        Dim MOSVer As New ManagementClass("Win32_OperatingSystem")
        Dim MOS As ManagementObject
        Dim MOSVerCol As ManagementObjectCollection = MOSVer.GetInstances()
        ' The loop below calls Application.DoEvents, so the combo is disabled to stop a second
        ' selection from starting another pass while this one runs.
        LanguageCombo.Enabled = False
        ' These combos are switched to DropDownList while the file is read and switched back to
        ' DropDown at the end of the handler.
        NeroAACFilenameExtensionCombo.DropDownStyle = ComboBoxStyle.DropDownList
        NeroAACBitrateBox.DropDownStyle = ComboBoxStyle.DropDownList
        LAMEMP3BitrateBox.DropDownStyle = ComboBoxStyle.DropDownList
        VorbisBitrateBox.DropDownStyle = ComboBoxStyle.DropDownList
        VorbisMinimumBitrateBox.DropDownStyle = ComboBoxStyle.DropDownList
        VorbisMaximumBitrateBox.DropDownStyle = ComboBoxStyle.DropDownList
        ' An empty PresentTemp means the combo's own text is used as the file name.
        PresentTemp = ""
        ' Index 0 is automatic selection from the OS language code. Each WMI instance overwrites
        ' PresentTemp, so the last one decides. For example, 1041 gives japanese.xml, and any code
        ' not listed falls back to english.xml.
        If LanguageCombo.SelectedIndex = 0 Then
            For Each MOS In MOSVerCol
                TempLCID = MOS("OSLanguage")
                If TempLCID = "2052" Then
                    PresentTemp = "chinese (simplified).xml"
                ElseIf TempLCID = "1028" Then
                    PresentTemp = "chinese (traditional).xml"
                ElseIf TempLCID = "1041" Then
                    PresentTemp = "japanese.xml"
                ElseIf TempLCID = "1042" Then
                    PresentTemp = "korean.xml"
                ElseIf TempLCID = "1049" Then
                    PresentTemp = "russian.xml"
                Else
                    PresentTemp = "english.xml"
                End If
            Next
        End If
        ' The combo text is appended to the path unchanged, so each entry other than the first
        ' must be the full file name, extension included.
        If PresentTemp = "" Then
            CultureFile = Application.StartupPath & "\language\" & LanguageCombo.Text
        Else
            CultureFile = Application.StartupPath & "\language\" & PresentTemp
        End If
        ' If the file is missing, every caption keeps its current text, but the combo styles are
        ' still restored and the language combo is re-enabled.
        If File.Exists(CultureFile) Then
            Dim reader As New XmlTextReader(CultureFile)
            ' With no resolver, external DTDs and entities referenced by the file are not fetched.
            reader.XmlResolver = Nothing
            ' Only element nodes are examined. ReadString returns the element's text content and
            ' moves the reader forward.
            Do While reader.Read
                If reader.NodeType = XmlNodeType.Element Then
                    If reader.Name = "FontName" Then
                        FontNameV.Text = reader.ReadString()
                    End If
                    If reader.Name = "FontSize" Then
                        FontSizeV.Text = reader.ReadString()
                    End If
                    ' Tahoma and 9 are defaults for when the file has not yet supplied a font. The
                    ' font is rebuilt at every element, so the controls end up with the values
                    ' current at the last element. If FontName comes after other elements, those
                    ' elements are first drawn in Tahoma.
                    If FontNameV.Text = "" Then
                        FontNameV.Text = "Tahoma"
                    End If
                    If FontSizeV.Text = "" Then
                        FontSizeV.Text = "9"
                    End If
                    TabControl.Font = New Font(FontNameV.Text, CSng(FontSizeV.Text))
                    LanguageGroupBox.Font = New Font(FontNameV.Text, CSng(FontSizeV.Text))
                    CPUPriorityGroupBox.Font = New Font(FontNameV.Text, CSng(FontSizeV.Text))
                    EncStop.Font = New Font(FontNameV.Text, CSng(FontSizeV.Text))
                    FirstEncStrBtn.Font = New Font(FontNameV.Text, CSng(FontSizeV.Text))
                    ' The tab, column and list indices used below must exist in the designer
                    ' layout. A file that names an index beyond them raises an error here.
                    If reader.Name = "TabControl0" Then
                        TabControl.TabPages(0).Text = reader.ReadString()
                    End If
                    If reader.Name = "TabControl1" Then
                        TabControl.TabPages(1).Text = reader.ReadString()
                    End If
                    If reader.Name = "TabControl2" Then
                        TabControl.TabPages(2).Text = reader.ReadString()
                    End If
                    If reader.Name = "TabControl3" Then
                        TabControl.TabPages(3).Text = reader.ReadString()
                    End If
                    If reader.Name = "TabControl4" Then
                        TabControl.TabPages(4).Text = reader.ReadString()
                    End If
                    If reader.Name = "SaveFolderGroupBox" Then
                        SaveFolderGroupBox.Text = reader.ReadString()
                    End If
                    If reader.Name = "BrowseFolderBTN" Then
                        BrowseFolderBTN.Text = reader.ReadString()
                    End If
                    If reader.Name = "OpenFolderBTN" Then
                        OpenFolderBTN.Text = reader.ReadString()
                    End If
                    ' One translated string serves both the button and its matching menu item.
                    If reader.Name = "AddBTN" Then
                        AddBTN.Text = reader.ReadString()
                        AddMenuItem.Text = AddBTN.Text
                    End If
                    If reader.Name = "RemoveBTN" Then
                        RemoveBTN.Text = reader.ReadString()
                        RemoveMenuItem.Text = RemoveBTN.Text
                    End If
                    If reader.Name = "RemoveAllBTN" Then
                        RemoveAllBTN.Text = reader.ReadString()
                    End If
                    If reader.Name = "FilenameExtensionLabel" Then
                        FilenameExtensionLabel.Text = reader.ReadString()
                    End If
                    If reader.Name = "FileListView0" Then
                        FileListView.Columns(0).Text = reader.ReadString()
                    End If
                    If reader.Name = "FileListView1" Then
                        FileListView.Columns(1).Text = reader.ReadString()
                    End If
                    If reader.Name = "FileListView2" Then
                        FileListView.Columns(2).Text = reader.ReadString()
                    End If
                    If reader.Name = "LanguageGroupBox" Then
                        LanguageGroupBox.Text = reader.ReadString()
                    End If
                    If reader.Name = "CPUPriorityGroupBox" Then
                        CPUPriorityGroupBox.Text = reader.ReadString()
                    End If
                    ' The six priority entries are replaced in place, so CPUPriorityList must
                    ' already hold at least six items.
                    If reader.Name = "CPUPriorityList0" Then
                        CPUPriorityList.Items(0) = reader.ReadString()
                    End If
                    If reader.Name = "CPUPriorityList1" Then
                        CPUPriorityList.Items(1) = reader.ReadString()
                    End If
                    If reader.Name = "CPUPriorityList2" Then
                        CPUPriorityList.Items(2) = reader.ReadString()
                    End If
                    If reader.Name = "CPUPriorityList3" Then
                        CPUPriorityList.Items(3) = reader.ReadString()
                    End If
                    If reader.Name = "CPUPriorityList4" Then
                        CPUPriorityList.Items(4) = reader.ReadString()
                    End If
                    If reader.Name = "CPUPriorityList5" Then
                        CPUPriorityList.Items(5) = reader.ReadString()
                    End If
                    If reader.Name = "EncStop" Then
                        EncStop.Text = reader.ReadString()
                    End If
                    If reader.Name = "FirstEncStrBtn" Then
                        FirstEncStrBtn.Text = reader.ReadString()
                    End If
                    If reader.Name = "AACProfileLabel" Then
                        AACProfileLabel.Text = reader.ReadString()
                    End If
                    ' One translation is copied to the equivalent labels on the other encoder
                    ' tabs, so the file holds each shared caption only once.
                    If reader.Name = "BitrateModeLabel" Then
                        BitrateModeLabel.Text = reader.ReadString()
                        BitrateModeLabel2.Text = BitrateModeLabel.Text
                        BitrateModeLabel3.Text = BitrateModeLabel.Text
                    End If
                    If reader.Name = "BitrateLabel" Then
                        BitrateLabel.Text = reader.ReadString()
                        BitrateLabel2.Text = BitrateLabel.Text
                        BitrateLabel3.Text = BitrateLabel.Text
                        BitrateLabel4.Text = BitrateLabel.Text
                        BitrateLabel5.Text = BitrateLabel.Text
                    End If
                    If reader.Name = "QLabel" Then
                        QLabel.Text = reader.ReadString()
                        QLabel2.Text = QLabel.Text
                        QLabel3.Text = QLabel.Text
                    End If
                    If reader.Name = "ChLabel" Then
                        ChLabel.Text = reader.ReadString()
                        ChLabel2.Text = ChLabel.Text
                        ChLabel3.Text = ChLabel.Text
                        ChLabel4.Text = ChLabel.Text
                    End If
                    ' ChRadio1 and ChRadio2 are shared by four encoder tabs. ChRadio3 and ChRadio4
                    ' are shared by three, because there is no FFmpegMP2 counterpart for them.
                    If reader.Name = "ChRadio1" Then
                        NeroAACChRadio1.Text = reader.ReadString()
                        VorbisChRadio1.Text = NeroAACChRadio1.Text
                        FFmpegAC3ChRadio1.Text = NeroAACChRadio1.Text
                        FFmpegMP2ChRadio1.Text = NeroAACChRadio1.Text
                    End If
                    If reader.Name = "ChRadio2" Then
                        NeroAACChRadio2.Text = reader.ReadString()
                        VorbisChRadio2.Text = NeroAACChRadio2.Text
                        FFmpegAC3ChRadio2.Text = NeroAACChRadio2.Text
                        FFmpegMP2ChRadio2.Text = NeroAACChRadio2.Text
                    End If
                    If reader.Name = "ChRadio3" Then
                        NeroAACChRadio3.Text = reader.ReadString()
                        VorbisChRadio3.Text = NeroAACChRadio3.Text
                        FFmpegAC3ChRadio3.Text = NeroAACChRadio3.Text
                    End If
                    If reader.Name = "ChRadio4" Then
                        NeroAACChRadio4.Text = reader.ReadString()
                        VorbisChRadio4.Text = NeroAACChRadio4.Text
                        FFmpegAC3ChRadio4.Text = NeroAACChRadio4.Text
                    End If
                    If reader.Name = "SamplerateLabel" Then
                        SamplerateLabel.Text = reader.ReadString()
                        SamplerateLabel2.Text = SamplerateLabel.Text
                        SamplerateLabel3.Text = SamplerateLabel.Text
                        SamplerateLabel4.Text = SamplerateLabel.Text
                        SamplerateLabel5.Text = SamplerateLabel.Text
                    End If
                    If reader.Name = "SamplerateCheck" Then
                        NeroAACSamplerateCheck.Text = reader.ReadString()
                        VorbisSamplerateCheck.Text = NeroAACSamplerateCheck.Text
                        FFmpegAC3SamplerateCheck.Text = NeroAACSamplerateCheck.Text
                        FFmpegMP2SamplerateCheck.Text = NeroAACSamplerateCheck.Text
                    End If
                    If reader.Name = "HEAACSAMINFO" Then
                        NeroAACHEAACSAMINFO.Text = reader.ReadString()
                    End If
                    If reader.Name = "NormalizerLabel" Then
                        NormalizerLabel.Text = reader.ReadString()
                        NormalizerLabel2.Text = NormalizerLabel.Text
                        NormalizerLabel3.Text = NormalizerLabel.Text
                        NormalizerLabel4.Text = NormalizerLabel.Text
                        NormalizerLabel5.Text = NormalizerLabel.Text
                    End If
                    If reader.Name = "ProgramPathGroupBox" Then
                        ProgramPathGroupBox.Text = reader.ReadString()
                    End If
                    If reader.Name = "InitializationGroupBox" Then
                        InitializationGroupBox.Text = reader.ReadString()
                    End If
                    If reader.Name = "EncDef" Then
                        EncDef.Text = reader.ReadString()
                    End If
                    If reader.Name = "ConDefBtn" Then
                        ConDefBtn.Text = reader.ReadString()
                    End If
                    If reader.Name = "ProgramInfoGroupBox" Then
                        ProgramInfoGroupBox.Text = reader.ReadString()
                    End If
                    If reader.Name = "OpenSFolderBTN" Then
                        OpenSFolderBTN.Text = reader.ReadString()
                    End If
                    If reader.Name = "SuspendBTN" Then
                        SuspendBTN.Text = reader.ReadString()
                    End If
                    If reader.Name = "ResumeBTN" Then
                        ResumeBTN.Text = reader.ReadString()
                    End If
                    If reader.Name = "OutputFolderErrFS" Then
                        OutputFolderErrFS.Text = reader.ReadString()
                    End If
                    If reader.Name = "OutputFolderErrFN" Then
                        OutputFolderErrFN.Text = reader.ReadString()
                    End If
                    If reader.Name = "EncodingStop" Then
                        EncodingStop.Text = reader.ReadString()
                    End If
                    If reader.Name = "EncodingFinish" Then
                        EncodingFinish.Text = reader.ReadString()
                    End If
                    If reader.Name = "OFDFilterAudio" Then
                        OFDFilterAudio.Text = reader.ReadString()
                    End If
                    If reader.Name = "OFDFilterAll" Then
                        OFDFilterAll.Text = reader.ReadString()
                    End If
                    If reader.Name = "ExitMsg" Then
                        ExitMsg.Text = reader.ReadString()
                    End If
                    If reader.Name = "AudioModeLabel" Then
                        AudioModeLabel.Text = reader.ReadString()
                    End If
                    If reader.Name = "LAMEMP3SamplerateCheck" Then
                        LAMEMP3SamplerateCheck.Text = reader.ReadString()
                    End If
                    ' The FFmpegAC3 box receives the text first, and the other four encoders copy
                    ' it from there.
                    If reader.Name = "NormalizerCheckBox" Then
                        FFmpegAC3NormalizerCheckBox.Text = reader.ReadString()
                        FFmpegMP2NormalizerCheckBox.Text = FFmpegAC3NormalizerCheckBox.Text
                        LAMEMP3NormalizerCheckBox.Text = FFmpegAC3NormalizerCheckBox.Text
                        NeroAACNormalizerCheckBox.Text = FFmpegAC3NormalizerCheckBox.Text
                        VorbisNormalizerCheckBox.Text = FFmpegAC3NormalizerCheckBox.Text
                    End If
                    If reader.Name = "OFDFilterVideo" Then
                        OFDFilterVideo.Text = reader.ReadString()
                    End If
                    If reader.Name = "OFDFilterSupport" Then
                        OFDFilterSupport.Text = reader.ReadString()
                    End If
                End If
                ' Pumping messages after every node keeps the form repainting while a long file is
                ' read.
                Application.DoEvents()
            Loop
            reader.Close()
        End If
        ' The six combos go back to editable DropDown, the style they return to after the file is
        ' read.
        NeroAACFilenameExtensionCombo.DropDownStyle = ComboBoxStyle.DropDown
        NeroAACBitrateBox.DropDownStyle = ComboBoxStyle.DropDown
        LAMEMP3BitrateBox.DropDownStyle = ComboBoxStyle.DropDown
        VorbisBitrateBox.DropDownStyle = ComboBoxStyle.DropDown
        VorbisMinimumBitrateBox.DropDownStyle = ComboBoxStyle.DropDown
        VorbisMaximumBitrateBox.DropDownStyle = ComboBoxStyle.DropDown
        LanguageCombo.Enabled = True
        ' Focus returns to the combo so the user can pick another language from the keyboard.
        LanguageCombo.Focus()
    End Sub
#End Region

#End Region

#Region "Nero AAC"

#Region "Start Encoding (After FirstEncStrBtn Click)"
    ''' <summary>
    ''' Runs a single file through copy, decode, normalize, encode and rename in strict order. Each
    ''' step writes a fixed temp name under %temp%\DalreTix, and the next step reads it. A stop
    ''' request skips the steps that remain but still reaches the cleanup.
    ''' </summary>
    Private Sub NeroAACEncodingStartBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeroAACEncodingStartBTN.Click
        ' A runtime error, such as a failed copy or no encoder output to move, goes to EncError,
        ' which names the file and the error and ends the sequence at the cleanup. The
        ' EncStopValue checks are the other early exits.
        On Error GoTo EncError
        cm = New DalreTix.COMMANDFORM
        INFORECEIVETEXT.Text = ""
        ' Keeps the text after the last backslash. For example, C:\music\a.flac gives a.flac. With
        ' no backslash, InStrRev returns 0 and the whole text is kept.
        EncFileName.Text = Mid(inputfile.Text, InStrRev(inputfile.Text, "\") + 1)
        Dim ffmpeg, normalize, neroaacenc, toencode As String
        Dim encstrtxt As System.Text.Encoding
        Dim TextString As String
        Dim TextInByte As Byte()
        ' The name is encoded to the system ANSI code page and decoded again. Any character that
        ' code page cannot hold comes back as "?". Windows file names cannot contain "?", so its
        ' presence means the name is not representable, and the file is copied to a temp name that
        ' external tools can open.
        TextString = inputfile.Text
        encstrtxt = System.Text.Encoding.Default
        TextInByte = encstrtxt.GetBytes(TextString)
        If InStr(encstrtxt.GetString(TextInByte), "?") <> 0 Then
            INFORECEIVETEXT.AppendText("Unicode filename detected.")
            INFORECEIVETEXT.AppendText(vbNewLine)
            INFORECEIVETEXT.AppendText("-> Copying file to " & Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio")
            INFORECEIVETEXT.AppendText(vbNewLine)
            INFORECEIVETEXT.AppendText(vbNewLine)
            ' While CopyingNOW is set, the copy progress group is shown and the suspend/resume
            ' panel is hidden. Both are swapped back once CopyFileEx returns.
            CopyingNOW = True
            FileGB.Visible = True
            ResumeSuspendPN.Visible = False
            Dim cpr As New CopyProgressRoutine(AddressOf CopyProgress)
            ' CopyFileEx returns nonzero on success. Progress is reported through CopyProgress,
            ' and CopyCancel is passed as the cancel flag.
            Dim Copied As Integer = CopyFileEx(inputfile.Text, Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio", cpr, Nothing, CopyCancel, Nothing)
            FileGB.Visible = False
            ResumeSuspendPN.Visible = True
            ' The cancel and copying flags are cleared so the next file starts from a clean state.
            CopyCancel = False
            CopyingNOW = False
            ' A failed copy that no stop asked for leaves nothing to encode.
            If Copied = 0 And EncStopValue <> 1 Then Err.Raise(75)
            toencode = Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio"
        Else
            toencode = inputfile.Text
        End If
        ' EncStopValue is checked between every external step. A value of 1 jumps straight to the
        ' temp cleanup.
        If EncStopValue = 1 Then
            GoTo Endcom
        Else
        End If
        ' The command decodes to 16-bit little-endian PCM WAV, drops any video stream with -vn,
        ' and overwrites a leftover temp WAV with -y. Extra ffmpeg options from
        ' NeroAACReSultFFmpegValue are placed after the input.
        ffmpeg = ffmpegTextBox.Text & " -y -i """ & toencode & """" & NeroAACReSultFFmpegValue.Text & " -f wav -acodec pcm_s16le -vn """ & Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav"""
        cm.ExecuteCommand(ffmpeg)
        If EncStopValue = 1 Then
            GoTo Endcom
        Else
        End If
        ' The normalize command receives only the temp WAV path, and the encoder step that follows
        ' reads that same path.
        If NeroAACNormalizerCheckBox.Checked = True Then
            normalize = normalizeTextBox.Text & NeroAACRSNormalizer.Text & " """ & Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav"""
            cm.ExecuteCommand(normalize)
        End If
        If EncStopValue = 1 Then
            GoTo Endcom
        Else
        End If
        ' The encoder reads the temp WAV and writes KAE_Audio_Temp with the extension from the
        ' combo, for example KAE_Audio_Temp.m4a. The -ignorelength flag is passed along with the
        ' input.
        neroaacenc = neroaacencTextBox.Text & NeroAACReSultValue.Text & " -ignorelength -if """ & Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav"" -of """ & Environ("temp") & "\DalreTix\KAE_Audio_Temp." & NeroAACFilenameExtensionCombo.Text & """"
        cm.ExecuteCommand(neroaacenc)
        If EncStopValue = 1 Then
            GoTo Endcom
        Else
        End If
        ' The suffix numbering starts at 2. If song.m4a and song (2).m4a already exist, the loop
        ' stops at 3 and the file becomes song (3).m4a.
        Dim sIndex As Object = 2
        ' Rename moves the encoded temp file into the output folder. Dir returns "" when no file
        ' matches the name.
        If Dir(outputfolder.Text & "\" & OutPutFileName.Text & "." & NeroAACFilenameExtensionCombo.Text) = "" Then
            Rename(Environ("temp") & "\DalreTix\KAE_Audio_Temp." & NeroAACFilenameExtensionCombo.Text, outputfolder.Text & "\" & OutPutFileName.Text & "." & NeroAACFilenameExtensionCombo.Text)
        Else
            Do Until Dir(outputfolder.Text & "\" & OutPutFileName.Text & " (" & sIndex & ")." & NeroAACFilenameExtensionCombo.Text) = ""
                sIndex = sIndex + 1
                Application.DoEvents()
            Loop
            Rename(Environ("temp") & "\DalreTix\KAE_Audio_Temp." & NeroAACFilenameExtensionCombo.Text, outputfolder.Text & "\" & OutPutFileName.Text & " (" & sIndex & ")." & NeroAACFilenameExtensionCombo.Text)
        End If
' Cleanup runs on the finished, the stopped and the failed paths. Dir returns "" for a missing
' file, so only files that exist are deleted.
Endcom:
        On Error Resume Next
        ' With errors ignored, a failed delete does not stop the cleanup.
        If Dir(Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio") = "" Then
        Else
            My.Computer.FileSystem.DeleteFile(Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio")
        End If
        If Dir(Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav") = "" Then
        Else
            My.Computer.FileSystem.DeleteFile(Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav")
        End If
        ' Exit Sub keeps the normal path from falling into the error handler below it.
        Exit Sub
EncError:
        MsgBox(inputfile.Text & vbCrLf & Err.Description, MsgBoxStyle.OkOnly)
        ' Resume Endcom clears the error state before the cleanup runs.
        Resume Endcom
    End Sub
#End Region

#Region "Profile"
    ''' <summary>
    ''' Maps the profile index to the command fragment: 0 adds nothing, 1 gives -lc, 2 gives -he and
    ''' 3 gives -hev2. NeroAACHEAACSAMINFO is shown only for the two HE choices.
    ''' </summary>
    Private Sub NeroAACAACProfileCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeroAACAACProfileCombo.SelectedIndexChanged
        If NeroAACAACProfileCombo.SelectedIndex = 0 Then
            NeroAACRSProfile.Text = ""
            NeroAACHEAACSAMINFO.Visible = False
        ElseIf NeroAACAACProfileCombo.SelectedIndex = 1 Then
            NeroAACRSProfile.Text = " -lc"
            NeroAACHEAACSAMINFO.Visible = False
        ElseIf NeroAACAACProfileCombo.SelectedIndex = 2 Then
            NeroAACRSProfile.Text = " -he"
            NeroAACHEAACSAMINFO.Visible = True
        ElseIf NeroAACAACProfileCombo.SelectedIndex = 3 Then
            NeroAACRSProfile.Text = " -hev2"
            NeroAACHEAACSAMINFO.Visible = True
        End If
    End Sub
#End Region

#Region "Bitrate Mode"
    ''' <summary>
    ''' Index 0 builds a -br fragment, index 1 a -cbr fragment and index 2 a -q fragment. The
    ''' bitrate controls are enabled for the first two modes and the quality controls only for the
    ''' third.
    ''' </summary>
    Private Sub NeroAACBitrateMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeroAACBitrateMode.SelectedIndexChanged
        If NeroAACBitrateMode.SelectedIndex = 0 Then
            ' Appending "000" turns the kilobit figure into bits per second. For example, 128
            ' gives " -br 128000".
            NeroAACRSBitrateQ.Text = " -br " & NeroAACBitrateBox.Text & "000"
            BitrateLabel.Enabled = True
            NeroAACBitrateBox.Enabled = True
            QLabel.Enabled = False
            NeroAACQScroll.Enabled = False
            NeroAACQUpDown.Enabled = False
            LowestLabel.Enabled = False
            HighestLabel.Enabled = False
        ElseIf NeroAACBitrateMode.SelectedIndex = 1 Then
            NeroAACRSBitrateQ.Text = " -cbr " & NeroAACBitrateBox.Text & "000"
            BitrateLabel.Enabled = True
            NeroAACBitrateBox.Enabled = True
            QLabel.Enabled = False
            NeroAACQScroll.Enabled = False
            NeroAACQUpDown.Enabled = False
            LowestLabel.Enabled = False
            HighestLabel.Enabled = False
        ElseIf NeroAACBitrateMode.SelectedIndex = 2 Then
            ' The invariant culture keeps a dot as the decimal separator. For example, 0.5 gives "
            ' -q 0.50" even where the system locale uses a comma.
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
#End Region

#End Region
End Class
