Public Class StartTests

    <Fact>
    Public Sub TheProgramsFormLoadsWithTheDefaults()
        UI.Run(Sub()
                   Dim Form = UI.OpenMainForm()
                   Try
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
                       Assert.Equal(109, Form.NeroAACQScroll.Maximum)
                       Assert.Equal(50, Form.NeroAACQScroll.Value)
                   Finally
                       Form.Close()
                   End Try
               End Sub)
    End Sub

End Class
