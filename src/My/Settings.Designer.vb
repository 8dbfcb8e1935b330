Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property NeroAACAACProfileCombo() As Integer
            Get
                Return CType(Me("NeroAACAACProfileCombo"),Integer)
            End Get
            Set
                Me("NeroAACAACProfileCombo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property NeroAACBitrateMode() As Integer
            Get
                Return CType(Me("NeroAACBitrateMode"),Integer)
            End Get
            Set
                Me("NeroAACBitrateMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("128")>  _
        Public Property NeroAACBitrateBox() As String
            Get
                Return CType(Me("NeroAACBitrateBox"),String)
            End Get
            Set
                Me("NeroAACBitrateBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property NeroAACQScroll() As Integer
            Get
                Return CType(Me("NeroAACQScroll"),Integer)
            End Get
            Set
                Me("NeroAACQScroll") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property NeroAACQUpDown() As Single
            Get
                Return CType(Me("NeroAACQUpDown"),Single)
            End Get
            Set
                Me("NeroAACQUpDown") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property NeroAACFilenameExtensionCombo() As Integer
            Get
                Return CType(Me("NeroAACFilenameExtensionCombo"),Integer)
            End Get
            Set
                Me("NeroAACFilenameExtensionCombo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NeroAACChRadio1() As Boolean
            Get
                Return CType(Me("NeroAACChRadio1"),Boolean)
            End Get
            Set
                Me("NeroAACChRadio1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NeroAACChRadio2() As Boolean
            Get
                Return CType(Me("NeroAACChRadio2"),Boolean)
            End Get
            Set
                Me("NeroAACChRadio2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NeroAACChRadio3() As Boolean
            Get
                Return CType(Me("NeroAACChRadio3"),Boolean)
            End Get
            Set
                Me("NeroAACChRadio3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NeroAACChRadio4() As Boolean
            Get
                Return CType(Me("NeroAACChRadio4"),Boolean)
            End Get
            Set
                Me("NeroAACChRadio4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("48000")>  _
        Public Property NeroAACSamplerateCombo() As String
            Get
                Return CType(Me("NeroAACSamplerateCombo"),String)
            End Get
            Set
                Me("NeroAACSamplerateCombo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property NeroAACSamplerateCheck() As Boolean
            Get
                Return CType(Me("NeroAACSamplerateCheck"),Boolean)
            End Get
            Set
                Me("NeroAACSamplerateCheck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property CPUPriorityList() As Integer
            Get
                Return CType(Me("CPUPriorityList"),Integer)
            End Get
            Set
                Me("CPUPriorityList") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property outputfolder() As String
            Get
                Return CType(Me("outputfolder"),String)
            End Get
            Set
                Me("outputfolder") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property neroaacencTextBox() As String
            Get
                Return CType(Me("neroaacencTextBox"),String)
            End Get
            Set
                Me("neroaacencTextBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property neroaacdecTextBox() As String
            Get
                Return CType(Me("neroaacdecTextBox"),String)
            End Get
            Set
                Me("neroaacdecTextBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property neroaactagTextBox() As String
            Get
                Return CType(Me("neroaactagTextBox"),String)
            End Get
            Set
                Me("neroaactagTextBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ffmpegTextBox() As String
            Get
                Return CType(Me("ffmpegTextBox"),String)
            End Get
            Set
                Me("ffmpegTextBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Auto Select")>  _
        Public Property LanguageCombo() As String
            Get
                Return CType(Me("LanguageCombo"),String)
            End Get
            Set
                Me("LanguageCombo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MainWidth() As String
            Get
                Return CType(Me("MainWidth"),String)
            End Get
            Set
                Me("MainWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MainHeight() As String
            Get
                Return CType(Me("MainHeight"),String)
            End Get
            Set
                Me("MainHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MainX() As String
            Get
                Return CType(Me("MainX"),String)
            End Get
            Set
                Me("MainX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MainY() As String
            Get
                Return CType(Me("MainY"),String)
            End Get
            Set
                Me("MainY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MainWindowState() As String
            Get
                Return CType(Me("MainWindowState"),String)
            End Get
            Set
                Me("MainWindowState") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("550")>  _
        Public Property FileListViewC0Width() As String
            Get
                Return CType(Me("FileListViewC0Width"),String)
            End Get
            Set
                Me("FileListViewC0Width") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property lameTextBox() As String
            Get
                Return CType(Me("lameTextBox"),String)
            End Get
            Set
                Me("lameTextBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property CodecTabControlST() As Integer
            Get
                Return CType(Me("CodecTabControlST"),Integer)
            End Get
            Set
                Me("CodecTabControlST") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LAMEMP3BitrateMode() As Integer
            Get
                Return CType(Me("LAMEMP3BitrateMode"),Integer)
            End Get
            Set
                Me("LAMEMP3BitrateMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("128")>  _
        Public Property LAMEMP3BitrateBox() As String
            Get
                Return CType(Me("LAMEMP3BitrateBox"),String)
            End Get
            Set
                Me("LAMEMP3BitrateBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("500")>  _
        Public Property LAMEMP3QScroll() As Integer
            Get
                Return CType(Me("LAMEMP3QScroll"),Integer)
            End Get
            Set
                Me("LAMEMP3QScroll") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property LAMEMP3QUpDown() As Single
            Get
                Return CType(Me("LAMEMP3QUpDown"),Single)
            End Get
            Set
                Me("LAMEMP3QUpDown") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property LAMEMP3AudioModeCombo() As Integer
            Get
                Return CType(Me("LAMEMP3AudioModeCombo"),Integer)
            End Get
            Set
                Me("LAMEMP3AudioModeCombo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("48000")>  _
        Public Property LAMEMP3SamplerateCombo() As String
            Get
                Return CType(Me("LAMEMP3SamplerateCombo"),String)
            End Get
            Set
                Me("LAMEMP3SamplerateCombo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property LAMEMP3SamplerateCheck() As Boolean
            Get
                Return CType(Me("LAMEMP3SamplerateCheck"),Boolean)
            End Get
            Set
                Me("LAMEMP3SamplerateCheck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property VorbisBitrateMode() As Integer
            Get
                Return CType(Me("VorbisBitrateMode"),Integer)
            End Get
            Set
                Me("VorbisBitrateMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300")>  _
        Public Property VorbisQScroll() As Integer
            Get
                Return CType(Me("VorbisQScroll"),Integer)
            End Get
            Set
                Me("VorbisQScroll") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property VorbisQUpDown() As Single
            Get
                Return CType(Me("VorbisQUpDown"),Single)
            End Get
            Set
                Me("VorbisQUpDown") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("128")>  _
        Public Property VorbisBitrateBox() As String
            Get
                Return CType(Me("VorbisBitrateBox"),String)
            End Get
            Set
                Me("VorbisBitrateBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("96")>  _
        Public Property VorbisMinimumBitrateBox() As String
            Get
                Return CType(Me("VorbisMinimumBitrateBox"),String)
            End Get
            Set
                Me("VorbisMinimumBitrateBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("192")>  _
        Public Property VorbisMaximumBitrateBox() As String
            Get
                Return CType(Me("VorbisMaximumBitrateBox"),String)
            End Get
            Set
                Me("VorbisMaximumBitrateBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VorbisChRadio1() As Boolean
            Get
                Return CType(Me("VorbisChRadio1"),Boolean)
            End Get
            Set
                Me("VorbisChRadio1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VorbisChRadio2() As Boolean
            Get
                Return CType(Me("VorbisChRadio2"),Boolean)
            End Get
            Set
                Me("VorbisChRadio2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VorbisChRadio3() As Boolean
            Get
                Return CType(Me("VorbisChRadio3"),Boolean)
            End Get
            Set
                Me("VorbisChRadio3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property VorbisChRadio4() As Boolean
            Get
                Return CType(Me("VorbisChRadio4"),Boolean)
            End Get
            Set
                Me("VorbisChRadio4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("48000")>  _
        Public Property VorbisSamplerateCombo() As String
            Get
                Return CType(Me("VorbisSamplerateCombo"),String)
            End Get
            Set
                Me("VorbisSamplerateCombo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property VorbisSamplerateCheck() As Boolean
            Get
                Return CType(Me("VorbisSamplerateCheck"),Boolean)
            End Get
            Set
                Me("VorbisSamplerateCheck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property oggenc2TextBox() As String
            Get
                Return CType(Me("oggenc2TextBox"),String)
            End Get
            Set
                Me("oggenc2TextBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("384")>  _
        Public Property FFmpegAC3BitrateBox() As String
            Get
                Return CType(Me("FFmpegAC3BitrateBox"),String)
            End Get
            Set
                Me("FFmpegAC3BitrateBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FFmpegAC3ChRadio1() As Boolean
            Get
                Return CType(Me("FFmpegAC3ChRadio1"),Boolean)
            End Get
            Set
                Me("FFmpegAC3ChRadio1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FFmpegAC3ChRadio2() As Boolean
            Get
                Return CType(Me("FFmpegAC3ChRadio2"),Boolean)
            End Get
            Set
                Me("FFmpegAC3ChRadio2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FFmpegAC3ChRadio3() As Boolean
            Get
                Return CType(Me("FFmpegAC3ChRadio3"),Boolean)
            End Get
            Set
                Me("FFmpegAC3ChRadio3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FFmpegAC3ChRadio4() As Boolean
            Get
                Return CType(Me("FFmpegAC3ChRadio4"),Boolean)
            End Get
            Set
                Me("FFmpegAC3ChRadio4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("48000")>  _
        Public Property FFmpegAC3SamplerateCombo() As String
            Get
                Return CType(Me("FFmpegAC3SamplerateCombo"),String)
            End Get
            Set
                Me("FFmpegAC3SamplerateCombo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FFmpegAC3SamplerateCheck() As Boolean
            Get
                Return CType(Me("FFmpegAC3SamplerateCheck"),Boolean)
            End Get
            Set
                Me("FFmpegAC3SamplerateCheck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("128")>  _
        Public Property FFmpegMP2BitrateBox() As String
            Get
                Return CType(Me("FFmpegMP2BitrateBox"),String)
            End Get
            Set
                Me("FFmpegMP2BitrateBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FFmpegMP2ChRadio1() As Boolean
            Get
                Return CType(Me("FFmpegMP2ChRadio1"),Boolean)
            End Get
            Set
                Me("FFmpegMP2ChRadio1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FFmpegMP2ChRadio2() As Boolean
            Get
                Return CType(Me("FFmpegMP2ChRadio2"),Boolean)
            End Get
            Set
                Me("FFmpegMP2ChRadio2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("48000")>  _
        Public Property FFmpegMP2SamplerateCombo() As String
            Get
                Return CType(Me("FFmpegMP2SamplerateCombo"),String)
            End Get
            Set
                Me("FFmpegMP2SamplerateCombo") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FFmpegMP2SamplerateCheck() As Boolean
            Get
                Return CType(Me("FFmpegMP2SamplerateCheck"),Boolean)
            End Get
            Set
                Me("FFmpegMP2SamplerateCheck") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property normalizeTextBox() As String
            Get
                Return CType(Me("normalizeTextBox"),String)
            End Get
            Set
                Me("normalizeTextBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FFmpegAC3NormalizerCheckBox() As Boolean
            Get
                Return CType(Me("FFmpegAC3NormalizerCheckBox"),Boolean)
            End Get
            Set
                Me("FFmpegAC3NormalizerCheckBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FFmpegMP2NormalizerCheckBox() As Boolean
            Get
                Return CType(Me("FFmpegMP2NormalizerCheckBox"),Boolean)
            End Get
            Set
                Me("FFmpegMP2NormalizerCheckBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property LAMEMP3NormalizerCheckBox() As Boolean
            Get
                Return CType(Me("LAMEMP3NormalizerCheckBox"),Boolean)
            End Get
            Set
                Me("LAMEMP3NormalizerCheckBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NeroAACNormalizerCheckBox() As Boolean
            Get
                Return CType(Me("NeroAACNormalizerCheckBox"),Boolean)
            End Get
            Set
                Me("NeroAACNormalizerCheckBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VorbisNormalizerCheckBox() As Boolean
            Get
                Return CType(Me("VorbisNormalizerCheckBox"),Boolean)
            End Get
            Set
                Me("VorbisNormalizerCheckBox") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property FFmpegAC3NormalizerUpDown() As Integer
            Get
                Return CType(Me("FFmpegAC3NormalizerUpDown"),Integer)
            End Get
            Set
                Me("FFmpegAC3NormalizerUpDown") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property FFmpegMP2NormalizerUpDown() As Integer
            Get
                Return CType(Me("FFmpegMP2NormalizerUpDown"),Integer)
            End Get
            Set
                Me("FFmpegMP2NormalizerUpDown") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property LAMEMP3NormalizerUpDown() As Integer
            Get
                Return CType(Me("LAMEMP3NormalizerUpDown"),Integer)
            End Get
            Set
                Me("LAMEMP3NormalizerUpDown") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property NeroAACNormalizerUpDown() As Integer
            Get
                Return CType(Me("NeroAACNormalizerUpDown"),Integer)
            End Get
            Set
                Me("NeroAACNormalizerUpDown") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property VorbisNormalizerUpDown() As Integer
            Get
                Return CType(Me("VorbisNormalizerUpDown"),Integer)
            End Get
            Set
                Me("VorbisNormalizerUpDown") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.DalreTix.My.MySettings
            Get
                Return Global.DalreTix.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
