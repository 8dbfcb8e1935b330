' Runs the MP2 encode chain for the selected input and keeps the normalizer option strings in step
' with their check boxes and up-down values. The chain has up to four stages, each run only while
' EncStopValue is not 1: an optional copy to a temp name, an ffmpeg decode to a temp WAV, an
' optional normalize pass, and an ffmpeg encode to MP2. The MP2 is then moved into the output
' folder. Every exit path, errors included, passes through Cleanup, which deletes the temp copy
' and the WAV. The normalizer handlers only set the argument text that the encode click reads
' later.
Imports System
Imports System.IO
Imports System.IntPtr
Imports System.Runtime.InteropServices
Imports System.Text
Imports DalreTix.APE_Info

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Signature for the native copy progress callback, so CopyProgress can be passed to CopyFileEx
    ''' as a function pointer.
    ''' </summary>
    Private Delegate Function CopyProgressRoutine(  _
        ByVal totalFileSize As Long, _
        ByVal totalBytesTransferred As Long, _
        ByVal streamSize As Long, _
        ByVal streamBytesTransferred As Long, _
        ByVal dwStreamNumber As Integer, _
        ByVal dwCallbackReason As Integer, _
        ByVal hSourceFile As Integer, _
        ByVal hDestinationFile As Integer, _
        ByVal lpData As Integer _
    ) As Integer
    ''' <summary>
    ''' Declared Auto, so the Unicode entry point is used on Unicode Windows. That lets this copy
    ''' open paths that cannot be handed on to the command-line tools.
    ''' </summary>
    Private Declare Auto Function CopyFileEx Lib "kernel32.dll" _
    (ByVal lpExistingFileName As String, _
    ByVal lpNewFileName As String, _
    ByVal lpProgressRoutine As CopyProgressRoutine, _
    ByVal lpData As Integer, _
    ByVal lpBool As Integer, _
    ByVal dwCopyFlags As Integer) As Integer

    Private Sub FFmpegMP2EncodingStartBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegMP2EncodingStartBTN.Click
        ' A failing step ends the chain at EncError, which names the file and the error. The
        ' temp-file cleanup at the end is still reached.
        On Error GoTo EncError
        Dim NormalizeCommand As String
        Dim FfmpegFinalCommand As String
        Dim Counter As Object
        ' A fresh command runner per click; every external command below goes through it in order.
        cm = New COMMANDFORM

        INFORECEIVETEXT.Text = ""
        ' Keeps only the text after the last backslash. For example, "C:\a\b.wav" gives "b.wav".
        ' With no backslash, InStrRev returns 0 and the whole text is kept.
        EncFileName.Text = Mid(inputfile.Text, InStrRev(inputfile.Text, "\") + 1)
        Dim finalinputfile As String
        '文字コード変換
        Dim oldStr As String = inputfile.Text
        ' 変換元文字コード
        Dim ansiEnc As [Encoding] = [Encoding].Default
        ' Round-trips the path through the system ANSI code page. Any character that code page
        ' cannot hold comes back as "?", and the check below treats that as a path that must first
        ' be copied to a plain temp name.
        Dim ansiBytes As Byte() = ansiEnc.GetBytes(oldStr)
        Dim resultStr As String = ansiEnc.GetString(ansiBytes)
        If InStr(resultStr, "?") Then
            INFORECEIVETEXT.AppendText("Unicode filename detected.")
            INFORECEIVETEXT.AppendText(Chr(13) & Chr(10))
            INFORECEIVETEXT.AppendText("-> Copying file to " & Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio")
            INFORECEIVETEXT.AppendText(Chr(13) & Chr(10))
            INFORECEIVETEXT.AppendText(Chr(13) & Chr(10))
            CopyingNOW = True
            FileGB.Visible = True
            ResumeSuspendPN.Visible = False
            Dim proc As New CopyProgressRoutine(AddressOf CopyProgress)
            ' Returns nonzero on success and 0 on failure. CopyingNOW and the swapped panels mark
            ' the copy phase for the rest of the form while the call blocks.
            Dim Copied As Integer = CopyFileEx(inputfile.Text, Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio", proc, 0, CopyCancel, 0)
            FileGB.Visible = False
            ResumeSuspendPN.Visible = True
            CopyCancel = False
            CopyingNOW = False
            ' A failed copy that no stop asked for leaves nothing to encode.
            If Copied = 0 And EncStopValue <> 1 Then Err.Raise(75)
            finalinputfile = Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio"
        Else
            finalinputfile = inputfile.Text
        End If
        If EncStopValue <> 1 Then
            ' First stage: -y overwrites any earlier temp WAV, -vn drops video, and the audio is
            ' decoded to 16-bit PCM WAV so the normalizer and the MP2 encode share one input.
            FfmpegFinalCommand = Me.ffmpegTextBox.Text & " -y -i " & """" & finalinputfile & """" & " -f wav -acodec pcm_s16le -vn " & """" & Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav" & """"
            cm.ExecuteCommand(FfmpegFinalCommand)
            If EncStopValue <> 1 Then
                If FFmpegMP2NormalizerCheckBox.Checked = True Then
                    ' Builds "<normalize path><FFmpegMP2RSNormalizer text> <quoted WAV>". For
                    ' example, with the path C:\t\normalize.exe and an up-down value of 5, the
                    ' command is C:\t\normalize.exe -m 5 "...\KAE_Audio_Temp.wav". The normalizer
                    ' works on the WAV in place, so the encode below picks up its result.
                    NormalizeCommand = Me.normalizeTextBox.Text & Me.FFmpegMP2RSNormalizer.Text & " " & """" & Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav" & """"
                    cm.ExecuteCommand(NormalizeCommand)
                End If
                If EncStopValue <> 1 Then
                    ' The user's ffmpeg options from FFmpegMP2ReSultFFmpegValue are placed right
                    ' after the closing quote of the input. They therefore need their own leading
                    ' space.
                    FfmpegFinalCommand = Me.ffmpegTextBox.Text & " -y -i " & """" & Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav" & """" & Me.FFmpegMP2ReSultFFmpegValue.Text & " -acodec mp2 -vn " & """" & Environ("temp") & "\DalreTix\KAE_Audio_Temp.mp2" & """"
                    cm.ExecuteCommand(FfmpegFinalCommand)
                    If EncStopValue <> 1 Then
                        ' Dir returns "" when nothing matches, so this branch runs only when the
                        ' plain output name is already taken.
                        If Dir(Me.outputfolder.Text & "\" & Me.OutPutFileName.Text & ".mp2") <> "" Then
                            Counter = 2
                            ' Numbering starts at 2 and counts up to the first free name. For
                            ' example, if "x.mp2" and "x (2).mp2" exist, the loop stops at 3 and
                            ' writes "x (3).mp2". DoEvents keeps the form responsive during the
                            ' scan.
                            Do While Dir(Me.outputfolder.Text & "\" & Me.OutPutFileName.Text & " (" & Counter & ")" & ".mp2") <> ""
                                Counter = Counter + 1
                                Application.DoEvents()
                            Loop
                            ' Rename moves the finished temp MP2 into the output folder under the
                            ' chosen name.
                            Rename(Environ("temp") & "\DalreTix\KAE_Audio_Temp.mp2", Me.outputfolder.Text & "\" & Me.OutPutFileName.Text & " (" & Counter & ")" & ".mp2")
                        Else
                            Rename(Environ("temp") & "\DalreTix\KAE_Audio_Temp.mp2", Me.outputfolder.Text & "\" & Me.OutPutFileName.Text & ".mp2")
                        End If
                    End If
                End If
            End If
        End If
Cleanup:
        ' From here on, errors are ignored, so a failed delete cannot re-enter EncError and loop.
        On Error Resume Next
        ' The copied input and the intermediate WAV are removed whether or not the chain stopped
        ' early or failed.
        If Dir(Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio") <> "" Then
            My.Computer.FileSystem.DeleteFile(Environ("temp") & "\DalreTix\KAE_Audio_Temp.audio")
        End If
        If Dir(Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav") <> "" Then
            My.Computer.FileSystem.DeleteFile(Environ("temp") & "\DalreTix\KAE_Audio_Temp.wav")
        End If
        Exit Sub
EncError:
        MsgBox(inputfile.Text & vbCrLf & Err.Description, MsgBoxStyle.OkOnly)
        Resume Cleanup
    End Sub

    Private Sub AddMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddMenuItem.Click
        ' Reuses the button handler. The sender and args are Nothing, so that handler must not
        ' rely on them.
        AddBTN_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same delegation as the add item, to the remove button's handler.
    ''' </summary>
    Private Sub RemoveMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveMenuItem.Click
        RemoveBTN_Click(Nothing, Nothing)
    End Sub

    Private Sub FileListView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileListView.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' This handler and its CheckedChanged twin set identical state. Checked gives " -m
    ''' &lt;value&gt;" (leading space, e.g. " -m 3") and enables the up-down and label. Unchecked
    ''' gives "" and disables them, so the normalize argument is always either complete or empty.
    ''' </summary>
    Private Sub FFmpegAC3NormalizerUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegAC3NormalizerUpDown.ValueChanged
        If FFmpegAC3NormalizerCheckBox.Checked = True Then
            FFmpegAC3RSNormalizer.Text = " -m " & FFmpegAC3NormalizerUpDown.Value
            FFmpegAC3NormalizerUpDown.Enabled = True
            NormalizerLabel4.Enabled = True
        ElseIf FFmpegAC3NormalizerCheckBox.Checked = False Then
            FFmpegAC3RSNormalizer.Text = ""
            FFmpegAC3NormalizerUpDown.Enabled = False
            NormalizerLabel4.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Fires when the box is toggled, so the argument text is rebuilt at once from the current
    ''' up-down value without waiting for a value change.
    ''' </summary>
    Private Sub FFmpegAC3NormalizerCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegAC3NormalizerCheckBox.CheckedChanged
        If FFmpegAC3NormalizerCheckBox.Checked = True Then
            FFmpegAC3RSNormalizer.Text = " -m " & FFmpegAC3NormalizerUpDown.Value
            FFmpegAC3NormalizerUpDown.Enabled = True
            NormalizerLabel4.Enabled = True
        ElseIf FFmpegAC3NormalizerCheckBox.Checked = False Then
            FFmpegAC3RSNormalizer.Text = ""
            FFmpegAC3NormalizerUpDown.Enabled = False
            NormalizerLabel4.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The MP2 pair is the one the encode click above reads through FFmpegMP2RSNormalizer when it
    ''' builds the normalize command.
    ''' </summary>
    Private Sub FFmpegMP2NormalizerUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegMP2NormalizerUpDown.ValueChanged
        If FFmpegMP2NormalizerCheckBox.Checked = True Then
            FFmpegMP2RSNormalizer.Text = " -m " & FFmpegMP2NormalizerUpDown.Value
            FFmpegMP2NormalizerUpDown.Enabled = True
            NormalizerLabel5.Enabled = True
        ElseIf FFmpegMP2NormalizerCheckBox.Checked = False Then
            FFmpegMP2RSNormalizer.Text = ""
            FFmpegMP2NormalizerUpDown.Enabled = False
            NormalizerLabel5.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Toggling the box rebuilds the MP2 argument from the current up-down value, matching the
    ''' value handler.
    ''' </summary>
    Private Sub FFmpegMP2NormalizerCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FFmpegMP2NormalizerCheckBox.CheckedChanged
        If FFmpegMP2NormalizerCheckBox.Checked = True Then
            FFmpegMP2RSNormalizer.Text = " -m " & FFmpegMP2NormalizerUpDown.Value
            FFmpegMP2NormalizerUpDown.Enabled = True
            NormalizerLabel5.Enabled = True
        ElseIf FFmpegMP2NormalizerCheckBox.Checked = False Then
            FFmpegMP2RSNormalizer.Text = ""
            FFmpegMP2NormalizerUpDown.Enabled = False
            NormalizerLabel5.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Same checked/unchecked rule as the other encoders, applied to the LAME MP3 controls and
    ''' NormalizerLabel2.
    ''' </summary>
    Private Sub LAMEMP3NormalizerUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LAMEMP3NormalizerUpDown.ValueChanged
        If LAMEMP3NormalizerCheckBox.Checked = True Then
            LAMEMP3RSNormalizer.Text = " -m " & LAMEMP3NormalizerUpDown.Value
            LAMEMP3NormalizerUpDown.Enabled = True
            NormalizerLabel2.Enabled = True
        ElseIf LAMEMP3NormalizerCheckBox.Checked = False Then
            LAMEMP3RSNormalizer.Text = ""
            LAMEMP3NormalizerUpDown.Enabled = False
            NormalizerLabel2.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the LAME value handler, run when the box is toggled.
    ''' </summary>
    Private Sub LAMEMP3NormalizerCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LAMEMP3NormalizerCheckBox.CheckedChanged
        If LAMEMP3NormalizerCheckBox.Checked = True Then
            LAMEMP3RSNormalizer.Text = " -m " & LAMEMP3NormalizerUpDown.Value
            LAMEMP3NormalizerUpDown.Enabled = True
            NormalizerLabel2.Enabled = True
        ElseIf LAMEMP3NormalizerCheckBox.Checked = False Then
            LAMEMP3RSNormalizer.Text = ""
            LAMEMP3NormalizerUpDown.Enabled = False
            NormalizerLabel2.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Same rule for the Nero AAC controls, paired with NormalizerLabel.
    ''' </summary>
    Private Sub NeroAACNormalizerUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeroAACNormalizerUpDown.ValueChanged
        If NeroAACNormalizerCheckBox.Checked = True Then
            NeroAACRSNormalizer.Text = " -m " & NeroAACNormalizerUpDown.Value
            NeroAACNormalizerUpDown.Enabled = True
            NormalizerLabel.Enabled = True
        ElseIf NeroAACNormalizerCheckBox.Checked = False Then
            NeroAACRSNormalizer.Text = ""
            NeroAACNormalizerUpDown.Enabled = False
            NormalizerLabel.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the Nero AAC value handler, run on toggle.
    ''' </summary>
    Private Sub NeroAACNormalizerCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeroAACNormalizerCheckBox.CheckedChanged
        If NeroAACNormalizerCheckBox.Checked = True Then
            NeroAACRSNormalizer.Text = " -m " & NeroAACNormalizerUpDown.Value
            NeroAACNormalizerUpDown.Enabled = True
            NormalizerLabel.Enabled = True
        ElseIf NeroAACNormalizerCheckBox.Checked = False Then
            NeroAACRSNormalizer.Text = ""
            NeroAACNormalizerUpDown.Enabled = False
            NormalizerLabel.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Same rule for the Vorbis controls, paired with NormalizerLabel3.
    ''' </summary>
    Private Sub VorbisNormalizerUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VorbisNormalizerUpDown.ValueChanged
        If VorbisNormalizerCheckBox.Checked = True Then
            VorbisRSNormalizer.Text = " -m " & VorbisNormalizerUpDown.Value
            VorbisNormalizerUpDown.Enabled = True
            NormalizerLabel3.Enabled = True
        ElseIf VorbisNormalizerCheckBox.Checked = False Then
            VorbisRSNormalizer.Text = ""
            VorbisNormalizerUpDown.Enabled = False
            NormalizerLabel3.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the Vorbis value handler, run on toggle.
    ''' </summary>
    Private Sub VorbisNormalizerCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VorbisNormalizerCheckBox.CheckedChanged
        If VorbisNormalizerCheckBox.Checked = True Then
            VorbisRSNormalizer.Text = " -m " & VorbisNormalizerUpDown.Value
            VorbisNormalizerUpDown.Enabled = True
            NormalizerLabel3.Enabled = True
        ElseIf VorbisNormalizerCheckBox.Checked = False Then
            VorbisRSNormalizer.Text = ""
            VorbisNormalizerUpDown.Enabled = False
            NormalizerLabel3.Enabled = False
        End If

    End Sub

    Private Sub normalizeBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles normalizeBTN.Click
        ' FileName is cleared first, so a cancelled dialog returns "" and the existing path in
        ' normalizeTextBox is left unchanged.
        OpenComponentDialog1.FileName = ""
        OpenComponentDialog1.Filter = "normalize File|*.exe"
        OpenComponentDialog1.ShowDialog()
        If OpenComponentDialog1.FileName <> "" Then
            Me.normalizeTextBox.Text = OpenComponentDialog1.FileName
        End If
    End Sub

    Private Sub INFORECEIVETEXT_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles INFORECEIVETEXT.GotFocus
        ' With Suspend disabled and Resume enabled, the log box may keep focus. Otherwise, while
        ' EncodingValue is 1, focus is moved away to Label17 so the log box is not edited during
        ' an encode.
        If Not SuspendBTN.Enabled And ResumeBTN.Enabled Then
        ElseIf EncodingValue = 1 Then
            Label17.Focus()
        End If
    End Sub

    Private Sub INFORECEIVETEXT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles INFORECEIVETEXT.TextChanged
        ' Keeps the caret position in view as text is appended, so the newest log lines stay
        ' visible.
        Me.INFORECEIVETEXT.ScrollToCaret()
    End Sub
End Class
