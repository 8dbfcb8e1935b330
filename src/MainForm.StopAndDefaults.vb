' Handles four MainForm buttons: stopping a running encode, restoring the Nero AAC settings,
' restoring the tool paths, and clearing the file list, plus rebuilding the language list from a
' folder. The stop handler decides which external tools to close from the caption of the selected
' codec tab, and finds each tool's window from the path held in that tool's text box. The defaults
' handler and the language handler find the program folder in the same way, from the running
' assembly's location, and build paths under it. Each handler stands alone and needs no call
' order.
Imports System
Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Media
Imports System.Xml
Imports System.Math
Imports System.Management
Imports Microsoft.Win32
Imports Microsoft.VisualBasic

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each codec branch first targets ffmpeg and normalize, then, for LAME, Nero AAC and Vorbis,
    ''' the matching encoder. AC-3 and MP2 close only the first two. The captions are compared
    ''' exactly, so a tab whose text matches none of them sends no messages.
    ''' </summary>
    Private Sub EncStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EncStop.Click
        ' The copy is cancelled only while one is running, so a stop during encoding leaves
        ' CopyCancel unchanged.
        If CopyingNOW = True Then CopyCancel = True
        ' The flag is set before any window is closed, so code reading it sees the stop even if no
        ' tool window is found.
        EncStopValue = 1

        'DISCOVER
        Dim HWnd As Integer


        'STOP ENCODING
        If CodecTabControl.SelectedTab.Text = "LAME MP3" Then
            'DISCOVER
            HWnd = CommandObservMOD.FindWindow(vbNullString, ffmpegTextBox.Text)
            'SEND
            CommandObservMOD.SendMessage(HWnd, 16, 0, 0&)
            ' The same four messages, 16, 2, 18 and 130, go to every window in the same order.
            ' Keep the sequence identical in each branch when changing it.
            CommandObservMOD.SendMessage(HWnd, 2, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 18, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 130, 0, 0&)

            'DISCOVER
            HWnd = CommandObservMOD.FindWindow(vbNullString, normalizeTextBox.Text)
            'SEND
            CommandObservMOD.SendMessage(HWnd, 16, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 2, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 18, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 130, 0, 0&)

            'DISCOVER
            HWnd = CommandObservMOD.FindWindow(vbNullString, lameTextBox.Text)
            'SEND
            CommandObservMOD.SendMessage(HWnd, 16, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 2, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 18, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 130, 0, 0&)

            'STOP ENCODING
        ElseIf CodecTabControl.SelectedTab.Text = "Nero AAC" Then
            'DISCOVER
            HWnd = CommandObservMOD.FindWindow(vbNullString, ffmpegTextBox.Text)
            'SEND
            CommandObservMOD.SendMessage(HWnd, 16, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 2, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 18, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 130, 0, 0&)

            'DISCOVER
            HWnd = CommandObservMOD.FindWindow(vbNullString, normalizeTextBox.Text)
            'SEND
            CommandObservMOD.SendMessage(HWnd, 16, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 2, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 18, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 130, 0, 0&)

            'DISCOVER
            HWnd = CommandObservMOD.FindWindow(vbNullString, neroaacencTextBox.Text)
            'SEND
            CommandObservMOD.SendMessage(HWnd, 16, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 2, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 18, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 130, 0, 0&)

            'STOP ENCODING
        ElseIf CodecTabControl.SelectedTab.Text = "Vorbis" Then
            'DISCOVER
            HWnd = CommandObservMOD.FindWindow(vbNullString, ffmpegTextBox.Text)
            'SEND
            CommandObservMOD.SendMessage(HWnd, 16, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 2, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 18, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 130, 0, 0&)

            'DISCOVER
            HWnd = CommandObservMOD.FindWindow(vbNullString, normalizeTextBox.Text)
            'SEND
            CommandObservMOD.SendMessage(HWnd, 16, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 2, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 18, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 130, 0, 0&)

            'DISCOVER
            HWnd = CommandObservMOD.FindWindow(vbNullString, oggenc2TextBox.Text)
            'SEND
            CommandObservMOD.SendMessage(HWnd, 16, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 2, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 18, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 130, 0, 0&)

            'STOP ENCODING
        ElseIf CodecTabControl.SelectedTab.Text = "FFmpeg AC-3" Then
            'DISCOVER
            HWnd = CommandObservMOD.FindWindow(vbNullString, ffmpegTextBox.Text)
            'SEND
            CommandObservMOD.SendMessage(HWnd, 16, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 2, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 18, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 130, 0, 0&)

            'DISCOVER
            HWnd = CommandObservMOD.FindWindow(vbNullString, normalizeTextBox.Text)
            'SEND
            CommandObservMOD.SendMessage(HWnd, 16, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 2, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 18, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 130, 0, 0&)

            'STOP ENCODING
        ElseIf CodecTabControl.SelectedTab.Text = "FFmpeg MP2" Then
            'DISCOVER
            HWnd = CommandObservMOD.FindWindow(vbNullString, ffmpegTextBox.Text)
            'SEND
            CommandObservMOD.SendMessage(HWnd, 16, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 2, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 18, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 130, 0, 0&)

            'DISCOVER
            HWnd = CommandObservMOD.FindWindow(vbNullString, normalizeTextBox.Text)
            'SEND
            CommandObservMOD.SendMessage(HWnd, 16, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 2, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 18, 0, 0&)
            CommandObservMOD.SendMessage(HWnd, 130, 0, 0&)
        End If
    End Sub

    ''' <summary>
    ''' Resets only the Nero AAC tab. Other codecs and the tool paths are left as they are.
    ''' </summary>
    Private Sub NeroAACDefBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeroAACDefBtn.Click

        'Nero AAC
        NeroAACAACProfileCombo.SelectedIndex = 0
        NeroAACBitrateMode.SelectedIndex = 0
        ' The scroll bar and the up-down quality controls are both set here, so neither keeps a
        ' stale value after the reset.
        NeroAACQScroll.Value = 50
        NeroAACQUpDown.Value = 0.5D
        NeroAACBitrateBox.Text = "128"
        ' The first three radios are cleared explicitly before the fourth is checked, so exactly
        ' one stays selected.
        NeroAACChRadio1.Checked = False
        NeroAACChRadio2.Checked = False
        NeroAACChRadio3.Checked = False
        NeroAACChRadio4.Checked = True
        ' Assigned as text rather than by index, so it works even if "48000" is not an item in the
        ' list.
        NeroAACSamplerateCombo.Text = "48000"
        NeroAACSamplerateCheck.Checked = True
        NeroAACFilenameExtensionCombo.SelectedIndex = 0
        NeroAACNormalizerCheckBox.Checked = False
        NeroAACNormalizerUpDown.Value = 100
    End Sub

    Private Sub ConDefBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConDefBtn.Click

        ' InStrRev is 1-based, so its result is the length up to and including the last backslash.
        ' For example, "C:\App\prog.exe" gives 7, and Substring(0, 7) yields "C:\App\", trailing
        ' backslash kept. With no backslash the result is 0 and the folder becomes empty, which
        ' leaves relative "tools\..." paths.
        Dim MODULEPATH As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim SEPALTER As Integer = InStrRev(MODULEPATH, "\")
        Dim FOLDERPATH As String = MODULEPATH.Substring(0, SEPALTER)

        CPUPriorityList.SelectedIndex = 2
        ' Clearing the output folder is part of the reset.
        outputfolder.Text = ""
        ' Each path joins the folder directly to "tools\" with no separator added, which relies on
        ' the trailing backslash kept above.
        ffmpegTextBox.Text = FOLDERPATH & "tools\ffmpeg.exe"
        lameTextBox.Text = FOLDERPATH & "tools\lame.exe"
        neroaacencTextBox.Text = FOLDERPATH & "tools\neroAacEnc.exe"
        neroaacdecTextBox.Text = FOLDERPATH & "tools\neroAacDec.exe"
        neroaactagTextBox.Text = FOLDERPATH & "tools\neroAacTag.exe"
        oggenc2TextBox.Text = FOLDERPATH & "tools\oggenc2.exe"
        normalizeTextBox.Text = FOLDERPATH & "tools\normalize.exe"
    End Sub

    Private Sub RemoveAllBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveAllBTN.Click
        On Error Resume Next
        Dim x As Integer
        ' The loop counts down so that removing an item never shifts the index of one not yet
        ' visited. With On Error Resume Next, a failed removal is skipped and the loop continues.
        For x = FileListView.Items.Count - 1 To 0 Step -1
            FileListView.Items.Item(x).Remove()
        Next
    End Sub

    Private Sub LanBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LanBTN.Click

        ' The handler ignores errors; for example, a missing language folder makes GetFiles fail.
        ' "Auto Select" is added before the folder is read, so it stays in the list even then.
        On Error Resume Next

        LanguageCombo.Items.Clear()
        LanguageCombo.Items.Add("Auto Select")

        Dim FolderInfo As IO.DirectoryInfo
        Dim MODULEPATH As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim SEPALTER As Integer = InStrRev(MODULEPATH, "\")
        Dim FOLDERPATH As String = MODULEPATH.Substring(0, SEPALTER)
        Dim afiles() As IO.FileInfo
        Dim ProgFile As IO.FileInfo
        ' Built with "\" from the assembly path, while the display names below split on
        ' DirectorySeparatorChar.
        FolderInfo = New IO.DirectoryInfo(FOLDERPATH + "language")

        afiles = FolderInfo.GetFiles()
        For Each ProgFile In afiles
            ' The last four characters are compared in lower case, so "EN.XML" matches as well.
            If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(ProgFile.FullName, 4)) = ".xml" Then
                ' Only the part after the last path separator is stored, with the extension kept. For
                ' example, "C:\App\language\English.xml" is listed as "English.xml".
                LanguageCombo.Items.Add(Microsoft.VisualBasic.Mid(ProgFile.FullName, (InStrRev(ProgFile.FullName, IO.Path.DirectorySeparatorChar) + 1)))
                ' The combo is enabled only when at least one .xml file is found. Otherwise its
                ' Enabled state is left unchanged.
                LanguageCombo.Enabled = True
            End If
        Next
    End Sub

End Class
