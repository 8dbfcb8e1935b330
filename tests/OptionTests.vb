Imports System.Reflection

Public Class OptionTests

    ''' <summary>
    ''' Setting Value alone raises no Scroll event, so the protected OnScroll is called through
    ''' reflection with a ThumbPosition event, as a user drag would send it, to make the form's
    ''' scroll handlers run.
    ''' </summary>
    Private Shared Sub Scroll(ByVal Bar As ScrollBar, ByVal Value As Integer)
        Bar.Value = Value
        GetType(ScrollBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Bar, New Object() {New ScrollEventArgs(ScrollEventType.ThumbPosition, Value)})
    End Sub

    ' The preview boxes are rebuilt by ReSultTimer for the selected codec tab only.
    Private Shared Sub Preview(ByVal Form As DalreTix.MainForm, ByVal Tab As Integer, ByVal Box As TextBox, ByVal Expected As String)
        ' Selecting the tab lets the timer rebuild that tab's boxes; WaitFor pumps events for up
        ' to two seconds and its result is ignored, so the Assert.Equal after it is what fails,
        ' showing the text actually built.
        Form.CodecTabControl.SelectedIndex = Tab
        UI.WaitFor(Function() Box.Text = Expected, 2)
        Assert.Equal(Expected, Box.Text)
    End Sub

    <Fact>
    Public Sub ThePreviewsFollowTheOptions()
        UI.WithMainForm(Sub(Form)
                            Form.TabControl.SelectedTab = Form.TabPage2
                            ' Bitrate mode 1 with 192 is expected as -b 192, audio mode 4 as -m m,
                            ' and the checked samplerate box as --resample 48000.
                            Form.LAMEMP3BitrateMode.SelectedIndex = 1
                            Form.LAMEMP3BitrateBox.Text = "192"
                            Form.LAMEMP3AudioModeCombo.SelectedIndex = 4
                            Form.LAMEMP3SamplerateCheck.Checked = True
                            Form.LAMEMP3NormalizerCheckBox.Checked = True
                            Preview(Form, 0, Form.LAMEMP3ReSultValue, " -b 192 -m m --resample 48000")
                            Assert.Equal(" -m 100", Form.LAMEMP3RSNormalizer.Text)
                            ' Mode 2 swaps the bitrate for a -V quality value and disables the
                            ' bitrate box.
                            Form.LAMEMP3BitrateMode.SelectedIndex = 2
                            Preview(Form, 0, Form.LAMEMP3ReSultValue, " -V 5.00 -m m --resample 48000")
                            Assert.False(Form.LAMEMP3BitrateBox.Enabled)

                            ' Profile index 3 gives -hev2 and shows NeroAACHEAACSAMINFO; ChRadio3
                            ' and the unchecked samplerate box go to the FFmpeg line as -ac 6 and
                            ' -ar 44100, not to the encoder line.
                            Form.NeroAACAACProfileCombo.SelectedIndex = 3
                            Form.NeroAACBitrateMode.SelectedIndex = 1
                            Form.NeroAACChRadio3.Checked = True
                            Form.NeroAACSamplerateCheck.Checked = False
                            Form.NeroAACSamplerateCombo.Text = "44100"
                            Preview(Form, 1, Form.NeroAACReSultValue, " -hev2 -cbr 128000")
                            Assert.Equal(" -ac 6 -ar 44100", Form.NeroAACReSultFFmpegValue.Text)
                            Assert.True(Form.NeroAACHEAACSAMINFO.Visible)
                            Form.NeroAACAACProfileCombo.SelectedIndex = 0
                            Form.NeroAACChRadio4.Checked = True
                            Form.NeroAACSamplerateCheck.Checked = True
                            ' With profile 0, ChRadio4 and the samplerate box checked, the FFmpeg
                            ' line is expected empty, which is why the wait is on that box.
                            Preview(Form, 1, Form.NeroAACReSultFFmpegValue, "")
                            Assert.False(Form.NeroAACHEAACSAMINFO.Visible)
                            ' So a checked box means no -ar at all, and the combo is disabled
                            ' while it is checked.
                            Assert.False(Form.NeroAACSamplerateCombo.Enabled)

                            Form.VorbisBitrateMode.SelectedIndex = 2
                            Form.VorbisMaximumBitrateBox.Text = "256"
                            Form.VorbisChRadio1.Checked = True
                            ' Mode 2 with a maximum of 256 yields bitrate 128 bounded by 96 and
                            ' 256 and disables the quality box; ChRadio1 goes to the FFmpeg line
                            ' as -ac 1.
                            Preview(Form, 2, Form.VorbisReSultValue, " --bitrate 128 --min-bitrate 96 --max-bitrate 256")
                            Assert.Equal(" -ac 1", Form.VorbisReSultFFmpegValue.Text)
                            Assert.False(Form.VorbisQUpDown.Enabled)

                            Form.FFmpegAC3BitrateBox.Text = "448"
                            Form.FFmpegAC3ChRadio2.Checked = True
                            Form.FFmpegAC3SamplerateCheck.Checked = False
                            ' No samplerate combo is set here, yet the unchecked box still writes
                            ' -ar 48000.
                            Preview(Form, 3, Form.FFmpegAC3ReSultFFmpegValue, " -ab 448k -ac 2 -ar 48000")

                            Form.FFmpegMP2ChRadio1.Checked = True
                            Form.FFmpegMP2SamplerateCheck.Checked = False
                            Form.FFmpegMP2SamplerateCombo.Text = "32000"
                            Preview(Form, 4, Form.FFmpegMP2ReSultFFmpegValue, " -ab 128k -ac 1 -ar 32000")
                            Form.FFmpegMP2NormalizerCheckBox.Checked = True
                            Form.FFmpegMP2NormalizerUpDown.Value = 80
                            ' The normalizer value goes into -m, 80 here and 100 on the LAME tab,
                            ' read at once without waiting for the timer.
                            Assert.Equal(" -m 80", Form.FFmpegMP2RSNormalizer.Text)
                        End Sub)
    End Sub

    <Fact>
    Public Sub TheQualityScrollBarsAndUpDownsStayInStep()
        UI.WithMainForm(Sub(Form)
                            Form.NeroAACBitrateMode.SelectedIndex = 2
                            Scroll(Form.NeroAACQScroll, 100)
                            Assert.Equal(1D, Form.NeroAACQUpDown.Value)
                            Assert.Equal(" -q 1.00", Form.NeroAACRSBitrateQ.Text)
                            Form.NeroAACQUpDown.Value = 0.35D
                            Assert.Equal(35, Form.NeroAACQScroll.Value)

                            Form.LAMEMP3BitrateMode.SelectedIndex = 2
                            Scroll(Form.LAMEMP3QScroll, 900)
                            Assert.Equal(" -V 9.00", Form.LAMEMP3RSBitrateQ.Text)
                            Form.LAMEMP3QUpDown.Value = 2.5D
                            Assert.Equal(250, Form.LAMEMP3QScroll.Value)

                            Scroll(Form.VorbisQScroll, 1000)
                            Assert.Equal(" --quality 10.00", Form.VorbisRSBitrateQ.Text)
                            Form.VorbisQUpDown.Value = 0.5D
                            Assert.Equal(50, Form.VorbisQScroll.Value)

                            ' The encoders read a decimal point whatever the user's culture writes.
                            Dim Culture = Threading.Thread.CurrentThread.CurrentCulture
                            ' de-DE writes 0,45 with a comma; the expected texts below still use a
                            ' point.
                            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                            Try
                                Form.NeroAACQUpDown.Value = 0.45D
                                Form.LAMEMP3QUpDown.Value = 4.5D
                                Form.VorbisQUpDown.Value = 2.5D
                                Assert.Equal(" -q 0.45", Form.NeroAACRSBitrateQ.Text)
                                Assert.Equal(" -V 4.50", Form.LAMEMP3RSBitrateQ.Text)
                                Assert.Equal(" --quality 2.50", Form.VorbisRSBitrateQ.Text)
                            Finally
                                ' Every job runs on the one UI worker thread, so the culture must
                                ' go back before the next test reuses it.
                                Threading.Thread.CurrentThread.CurrentCulture = Culture
                            End Try
                        End Sub)
    End Sub

    <Fact>
    Public Sub TheDefaultButtonsSetTheirValuesBack()
        UI.WithMainForm(Sub(Form)
                            Form.LAMEMP3BitrateMode.SelectedIndex = 2 : Form.LAMEMP3QUpDown.Value = 1 : Form.LAMEMP3NormalizerCheckBox.Checked = True
                            Form.NeroAACBitrateMode.SelectedIndex = 2 : Form.NeroAACChRadio1.Checked = True : Form.NeroAACFilenameExtensionCombo.SelectedIndex = 1
                            Form.VorbisBitrateMode.SelectedIndex = 1 : Form.VorbisChRadio2.Checked = True : Form.VorbisNormalizerUpDown.Value = 50
                            Form.FFmpegAC3BitrateBox.Text = "640" : Form.FFmpegAC3ChRadio3.Checked = True
                            Form.FFmpegMP2BitrateBox.Text = "384" : Form.FFmpegMP2ChRadio1.Checked = True : Form.FFmpegMP2SamplerateCheck.Checked = False
                            ' The CPU priority is the one change left unchecked: after the clicks
                            ' the test sets index 2 itself rather than asserting it.
                            Form.CPUPriorityList.SelectedIndex = 4 : Form.outputfolder.Text = "/tmp" : Form.ffmpegTextBox.Text = "/usr/bin/ffmpeg"
                            Form.TabControl.SelectedTab = Form.TabPage3
                            ' One default button per codec tab plus ConDefBtn, which the
                            ' assertions show also covers the output folder and tool paths.
                            For Each Def In {Form.LAMEMP3DefBtn, Form.NeroAACDefBtn, Form.VorbisDefBtn, Form.FFmpegAC3DefBtn, Form.FFmpegMP2DefBtn, Form.ConDefBtn}
                                Def.PerformClick()
                            Next
                            Form.CPUPriorityList.SelectedIndex = 2
                            ' LAME returns to ABR 128 with the quality scroll at 500, 5.00 on the
                            ' up-down scale, and no normalizer.
                            Assert.Equal(" --abr 128", Form.LAMEMP3RSBitrateQ.Text)
                            Assert.Equal(500, Form.LAMEMP3QScroll.Value)
                            Assert.Equal("", Form.LAMEMP3RSNormalizer.Text)
                            ' Nero AAC goes back to -br 128000, the default channel choice adds
                            ' nothing, and the extension returns to m4a.
                            Assert.Equal(" -br 128000", Form.NeroAACRSBitrateQ.Text)
                            Assert.Equal("", Form.NeroAACRSFCh.Text)
                            Assert.Equal("m4a", Form.NeroAACFilenameExtensionCombo.Text)
                            Assert.Equal(" --quality 3.00", Form.VorbisRSBitrateQ.Text)
                            Assert.True(Form.VorbisChRadio4.Checked)
                            Assert.Equal(100D, Form.VorbisNormalizerUpDown.Value)
                            ' The default AC-3 channel choice adds no -ac, while MP2's adds -ac 2
                            ' and its default samplerate adds no -ar.
                            Assert.Equal(" -ab 384k", Form.FFmpegAC3RSFBitrate.Text)
                            Assert.Equal("", Form.FFmpegAC3RSFCh.Text)
                            Assert.Equal(" -ab 128k", Form.FFmpegMP2RSFBitrate.Text)
                            Assert.Equal(" -ac 2", Form.FFmpegMP2RSFCh.Text)
                            Assert.Equal("", Form.FFmpegMP2RSFSamplerate.Text)
                            Assert.Equal("", Form.outputfolder.Text)
                            ' The tool paths come back as Windows-style relative paths even where
                            ' the test set a Unix one.
                            Assert.Equal("tools\ffmpeg.exe", Form.ffmpegTextBox.Text)
                            Assert.Equal("tools\normalize.exe", Form.normalizeTextBox.Text)
                        End Sub)
    End Sub

End Class
