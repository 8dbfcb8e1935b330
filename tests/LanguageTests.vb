Imports System.IO

Public Class LanguageTests

    ''' <summary>
    ''' The tests put their own language files in this folder beside the program, where the language
    ''' list finds them, as the zz-partial.xml entry asserted below shows.
    ''' </summary>
    Private Shared ReadOnly Folder As String = Path.Combine(Application.StartupPath, "language")

    <Fact>
    Public Sub ALanguageFileAppliesItsTextsAndKeepsTheOnesItOmits()
        Dim PartialFile = Path.Combine(Folder, "zz-partial.xml")
        ' Only FontSize, the first file-list tab and AddBTN are given; every other text checked
        ' later must keep its English value.
        File.WriteAllText(PartialFile, "<Language><FontSize>11</FontSize><TabControl0>Dateien</TabControl0><AddBTN>Hinzu</AddBTN></Language>")
        Try
            UI.WithMainForm(Sub(Form)
                                Assert.Equal("File list", Form.TabControl.TabPages(0).Text)
                                Form.TabControl.SelectedTab = Form.TabPage3
                                Form.LanBTN.PerformClick()
                                Assert.Equal("Auto Select", Form.LanguageCombo.Items(0))
                                Assert.Contains("english.xml", Form.LanguageCombo.Items.Cast(Of String))
                                Assert.Contains("zz-partial.xml", Form.LanguageCombo.Items.Cast(Of String))
                                ' Setting the combo's Text to a listed name is all the test does
                                ' to apply the file.
                                Form.LanguageCombo.Text = "zz-partial.xml"
                                Assert.Equal("Dateien", Form.TabControl.TabPages(0).Text)
                                Assert.Equal("Hinzu", Form.AddBTN.Text)
                                ' The one AddBTN entry is expected to label both the button and
                                ' the menu item.
                                Assert.Equal("Hinzu", Form.AddMenuItem.Text)
                                Assert.Equal("Remove", Form.RemoveBTN.Text)
                                Assert.Equal(11.0F, Form.TabControl.Font.Size)
                                Form.LanguageCombo.Text = "Auto Select"
                                Assert.Equal("File list", Form.TabControl.TabPages(0).Text)
                                Assert.Equal("Add", Form.AddBTN.Text)
                            End Sub)
        Finally
            ' Deleted in Finally even when an assert fails, so later tests never see the extra
            ' entry in the list.
            File.Delete(PartialFile)
        End Try
    End Sub

    <Fact>
    Public Sub AnEmptySavedLanguageFallsBackToTheFirstEntry()
        UI.WithMainForm(Sub(Form)
                            Assert.Equal(0, Form.LanguageCombo.SelectedIndex)
                            Assert.Equal("Encoding finished.", Form.EncodingFinish.Text)
                        End Sub, Sub(Saved) Saved.LanguageCombo = "")
    End Sub

End Class
