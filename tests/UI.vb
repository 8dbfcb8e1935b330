Imports System.Collections.Concurrent
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Every form of the tests lives on one STA thread, as the program's own forms live on its one UI
''' thread; the default instance MainForm belongs to that thread.
''' </summary>
Friend Module UI
    Private ReadOnly Jobs As New BlockingCollection(Of Action)
    Private Worker As Thread

    Sub Run(ByVal Job As Action)
        If Worker Is Nothing Then
            Worker = New Thread(Sub()
                                    For Each Waiting As Action In Jobs.GetConsumingEnumerable()
                                        Waiting()
                                    Next
                                End Sub)
            Worker.SetApartmentState(ApartmentState.STA)
            Worker.IsBackground = True
            Worker.Start()
        End If
        Dim Failure As Exception = Nothing
        Dim Done As New ManualResetEvent(False)
        Jobs.Add(Sub()
                     Try
                         Job()
                     Catch ex As Exception
                         Failure = ex
                     End Try
                     Done.Set()
                 End Sub)
        Done.WaitOne()
        If Failure IsNot Nothing Then Throw New Exception(Failure.ToString())
    End Sub

    ''' <summary>
    ''' Opens the window the way My.MyApplication.OnCreateMainForm does: the default instance,
    ''' after the saved settings are set back to their defaults.
    ''' </summary>
    Function OpenMainForm(Optional ByVal ResetSettings As Boolean = True) As DalreTix.MainForm
        If ResetSettings Then DefaultSettings()
        Dim Form As DalreTix.MainForm = DalreTix.My.MyProject.Forms.MainForm
        Form.Show()
        Application.DoEvents()
        Return Form
    End Function

    ' Every saved setting back to its default value (Mono's Settings.Reset() keeps the saved ones).
    Sub DefaultSettings()
        Dim Settings = DalreTix.My.MySettings.Default
        For Each Setting As Configuration.SettingsProperty In Settings.Properties
            Settings(Setting.Name) = Convert.ChangeType(Setting.DefaultValue, Setting.PropertyType, Globalization.CultureInfo.InvariantCulture)
        Next
    End Sub

    ''' <summary>
    ''' Runs Test on the UI thread with the program's window open, and closes the window after.
    ''' Saved, if given, changes the default settings before the window opens.
    ''' </summary>
    Sub WithMainForm(ByVal Test As Action(Of DalreTix.MainForm), Optional ByVal Saved As Action(Of DalreTix.My.MySettings) = Nothing)
        Run(Sub()
                DefaultSettings()
                If Saved IsNot Nothing Then Saved(DalreTix.My.MySettings.Default)
                Dim Form = OpenMainForm(False)
                Try
                    Test(Form)
                Finally
                    Form.Close()
                End Try
            End Sub)
    End Sub

    ' Files dropped on the list, as a file manager drops them.
    Sub Drop(ByVal Form As DalreTix.MainForm, ByVal ParamArray Paths() As String)
        Dim Args As New DragEventArgs(New DataObject(DataFormats.FileDrop, Paths), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
        GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.FileListView, New Object() {Args})
    End Sub

    ''' <summary>
    ''' Lets the form's timers and events run until Condition holds, for at most Seconds.
    ''' </summary>
    Function WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Integer = 10) As Boolean
        Dim Until As Date = Now.AddSeconds(Seconds)
        Do Until Condition() OrElse Now > Until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return Condition()
    End Function

    ''' <summary>
    ''' Runs Job and closes every message box it shows (MsgBox is modal); hands back their texts.
    ''' </summary>
    Function ClosingMessageBoxes(ByVal Job As Action) As List(Of String)
        Dim Texts As New List(Of String)
        Dim Closer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler Closer.Tick, Sub()
                                    For Each Open As Form In Application.OpenForms
                                        If Not TypeOf Open Is DalreTix.MainForm AndAlso Open.Visible Then
                                            Texts.Add(MessageText(Open))
                                            Open.Close()
                                            Exit For
                                        End If
                                    Next
                                End Sub
        Closer.Start()
        Try
            Job()
        Finally
            Closer.Stop()
        End Try
        Return Texts
    End Function

    ' Mono's message box form keeps its text in a private field.
    Private Function MessageText(ByVal Box As Form) As String
        Dim Field = Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If Field Is Nothing Then Return Box.Text
        Return CStr(Field.GetValue(Box))
    End Function
End Module
