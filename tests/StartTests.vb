''' <summary>
''' Checks the program's window as it starts and as it comes back after a close. Two tests go
''' through UI.WithMainForm, which resets every setting, lets a test preset saved values, opens the
''' default MainForm instance and closes it afterwards: one checks the default tabs, version label
''' and option values, the other that saved values at the top of their ranges load. The third runs
''' through UI.Run itself, changes options, paths, a column width, location and size, closes the
''' window, and opens it again with OpenMainForm(False) so whatever the close saved is not reset
''' before it is checked.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub TheProgramsFormLoadsWithTheDefaults()
        UI.WithMainForm(Sub(Form)
                            Assert.Same(Form, DalreTix.My.MyProject.Forms.MainForm)
                            Assert.Equal(5, Form.TabControl.TabCount)
                            Assert.Equal(New String() {"LAME MP3", "Nero AAC", "Vorbis", "FFmpeg AC-3", "FFmpeg MP2"},
                                         Form.CodecTabControl.TabPages.Cast(Of TabPage).Select(Function(P) P.Text).ToArray())
                            Assert.StartsWith("DalreTix v", Form.VerInfoL.Text)
                            Assert.EndsWith(" - Unicode", Form.VerInfoL.Text)
                            Assert.Equal(" -br 128000", Form.NeroAACRSBitrateQ.Text)
                            Assert.True(Form.NeroAACChRadio4.Checked)
                            Assert.True(Form.FFmpegMP2ChRadio2.Checked)
                            Assert.Equal("Normal", Form.CPUPriorityList.Text)
                            ' A scroll bar's drag stops at Maximum − LargeChange + 1, which is why
                            ' the maximum lies above the 100 that stands for quality 1.00.
                            Assert.Equal(109, Form.NeroAACQScroll.Maximum)
                            Assert.Equal(50, Form.NeroAACQScroll.Value)
                        End Sub)
    End Sub

    ' The designer ranges must hold the highest values a user can save, since Load sets them
    ' before it widens the scroll bars.
    <Fact>
    Public Sub SavedValuesAtTheTopOfTheirRangesLoad()
        UI.WithMainForm(Sub(Form)
                            Assert.Equal(100, Form.NeroAACQScroll.Value)
                            Assert.Equal(9D, Form.LAMEMP3QUpDown.Value)
                            Assert.Equal(1000, Form.VorbisQScroll.Value)
                        End Sub, Sub(Saved)
                                     ' Each scroll value is its up-down value times 100, matching
                                     ' the pairs the options tests step through.
                                     Saved.NeroAACQScroll = 100 : Saved.NeroAACQUpDown = 1
                                     Saved.LAMEMP3QScroll = 900 : Saved.LAMEMP3QUpDown = 9
                                     Saved.VorbisQScroll = 1000 : Saved.VorbisQUpDown = 10
                                     Saved.NeroAACNormalizerUpDown = 100
                                 End Sub)
    End Sub

    <Fact>
    Public Sub ClosingSavesTheOptionsAndTheNextStartRestoresThem()
        UI.Run(Sub()
                   ' The first open resets every setting, so only the changes below get saved.
                   Dim Form = UI.OpenMainForm()
                   Form.CodecTabControl.SelectedIndex = 2
                   Form.VorbisBitrateMode.SelectedIndex = 2
                   Form.CPUPriorityList.SelectedIndex = 1
                   Form.outputfolder.Text = "/tmp/out dir"
                   Form.lameTextBox.Text = "/usr/bin/lame"
                   Form.FileListView.Columns(0).Width = 200
                   Form.Location = New Drawing.Point(40, 30)
                   Form.Size = New Drawing.Size(700, 560)
                   Form.Close()
                   ' Closing disposed the default instance, so this call gets a new window; False
                   ' keeps the values the close just saved.
                   Form = UI.OpenMainForm(False)
                   Try
                       Assert.Equal(2, Form.CodecTabControl.SelectedIndex)
                       Assert.Equal(" --bitrate 128 --min-bitrate 96 --max-bitrate 192", Form.VorbisRSBitrateQ.Text)
                       Assert.Equal(1, Form.CPUPriorityList.SelectedIndex)
                       Assert.Equal("/tmp/out dir", Form.outputfolder.Text)
                       Assert.Equal("/usr/bin/lame", Form.lameTextBox.Text)
                       Assert.Equal(200, Form.FileListView.Columns(0).Width)
                       Assert.Equal(New Drawing.Point(40, 30), Form.Location)
                       Assert.Equal(New Drawing.Size(700, 560), Form.Size)
                   Finally
                       Form.Close()
                   End Try
               End Sub)
    End Sub

End Class
