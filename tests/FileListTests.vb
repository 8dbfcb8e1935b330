Imports System.IO

''' <summary>
''' The tests cover which dropped or picked files reach FileListView and how they are shown and
''' removed, plus the Add and tool file dialogs.
''' </summary>
Public Class FileListTests

    ''' <summary>
    ''' Each row is one item's subitems joined by "|": shown name, full path, then output name
    ''' without its extension. For example: "song.mp3|/tmp/in/song.mp3|song".
    ''' </summary>
    Private Shared Function Rows(ByVal Form As DalreTix.MainForm) As String()
        Return Form.FileListView.Items.Cast(Of ListViewItem).Select(
            Function(Item) String.Join("|", Item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(S) S.Text))).ToArray()
    End Function

    <Fact>
    Public Sub DroppedFilesWithListedExtensionsAreListedThenRemoved()
        ' notes.txt is left out. The uppercase MKV is accepted, and only the last extension is
        ' stripped, so clip.part.MKV becomes clip.part.
        UI.WithMainForm(Sub(Form)
                            UI.Drop(Form, "/tmp/in/song.mp3", "/tmp/in/notes.txt", "/tmp/in/clip.part.MKV", "/tmp/in/talk.wav")
                            Assert.Equal(New String() {"song.mp3|/tmp/in/song.mp3|song", "clip.part.MKV|/tmp/in/clip.part.MKV|clip.part",
                                                       "talk.wav|/tmp/in/talk.wav|talk"}, Rows(Form))
                            ' Items 0 and 2 are selected, so removal must leave only the middle
                            ' item.
                            Form.FileListView.Items(0).Selected = True
                            Form.FileListView.Items(2).Selected = True
                            Form.RemoveMenuItem.PerformClick()
                            Assert.Equal(New String() {"clip.part.MKV|/tmp/in/clip.part.MKV|clip.part"}, Rows(Form))
                            ' A fresh drop followed by RemoveAll must still leave the list empty.
                            UI.Drop(Form, "/tmp/in/song.mp3")
                            Form.RemoveAllBTN.PerformClick()
                            Assert.Empty(Rows(Form))
                        End Sub)
    End Sub

    ' Runs Job and picks File in the file dialog it opens: typed into the file name box, then Open.
    Private Shared Sub Picking(ByVal File As String, ByVal Job As Action)
        ' Every 50 ms the timer looks for a visible form other than MainForm, which is taken to be
        ' the dialog Job opened.
        Dim Picker As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler Picker.Tick, Sub()
                                    Dim Dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(Open) Not TypeOf Open Is DalreTix.MainForm AndAlso Open.Visible)
                                    If Dialog Is Nothing Then Exit Sub
                                    ' The timer is stopped before acting, so the file is entered
                                    ' only once even if the dialog stays open.
                                    Picker.Stop()
                                    Dim All As New List(Of Control)
                                    ' The walk is recursive, because the name box and the button
                                    ' can sit inside nested containers.
                                    Dim Walk As Action(Of Control) = Sub(Parent)
                                                                         For Each Child As Control In Parent.Controls
                                                                             All.Add(Child)
                                                                             Walk(Child)
                                                                         Next
                                                                     End Sub
                                    Walk(Dialog)
                                    ' The first editable combo box (DropDown style) is treated as
                                    ' the file name box.
                                    All.OfType(Of ComboBox).First(Function(Box) Box.DropDownStyle = ComboBoxStyle.DropDown).Text = File
                                    All.OfType(Of Button).First(Function(Button) Button.Text = "Open").PerformClick()
                                End Sub
        Picker.Start()
        Try
            Job()
        Finally
            ' Stopping here covers the case where Job returns without a dialog ever appearing.
            Picker.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub AddListsThePickedFilesAndACancelAddsNothing()
        UI.WithMainForm(Sub(Form)
                            ' The dialog is closed unanswered and counts as one box. The checks
                            ' that follow show that a cancel adds nothing.
                            Dim Shown = UI.ClosingMessageBoxes(Sub() Form.AddMenuItem.PerformClick())
                            Assert.Single(Shown)
                            Assert.True(Form.OpenFileDialog1.Multiselect)
                            Dim Filter = Form.OpenFileDialog1.Filter.Split("|"c)
                            ' Eight parts make four description/pattern pairs, so the descriptions
                            ' sit at the even indexes.
                            Assert.Equal(8, Filter.Length)
                            Assert.Equal(New String() {"Supported files", "Video files", "Audio files", "All files"},
                                         New String() {Filter(0), Filter(2), Filter(4), Filter(6)})
                            Assert.Empty(Rows(Form))
                            ' A name without a dot is its own name without extension.
                            Dim NoDot = Path.Combine(Environ("temp"), "noext")
                            File.WriteAllText(NoDot, "")
                            ' The file is picked by typing its full path into the name box.
                            Picking(NoDot, Sub() Form.AddBTN.PerformClick())
                            Assert.Equal(New String() {"noext|" & NoDot & "|noext"}, Rows(Form))
                        End Sub)
    End Sub

    <Fact>
    Public Sub ACancelledToolDialogKeepsThePath()
        ' Closing the ffmpeg dialog unanswered must leave ffmpegTextBox as it was before.
        UI.WithMainForm(Sub(Form)
                            Form.TabControl.SelectedTab = Form.TabPage3
                            Dim Before = Form.ffmpegTextBox.Text
                            Assert.Single(UI.ClosingMessageBoxes(Sub() Form.offmpegBTN.PerformClick()))
                            Assert.Equal("ffmpeg File|*.exe", Form.OpenComponentDialog1.Filter)
                            Assert.Equal(Before, Form.ffmpegTextBox.Text)
                        End Sub)
    End Sub

End Class
