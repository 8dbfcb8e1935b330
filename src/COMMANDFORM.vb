Option Strict Off
Option Explicit On
Imports System
Imports System.Threading
''' <summary>
''' This form starts a console command with hidden I/O and feeds its output into MainForm's log.
''' </summary>
Friend Class COMMANDFORM
	
	'命令実行用
	Private mCommand As String 'Run Parameters
	Private mOutput As String 'Filenames
	Private mCancel As Boolean
	Private mReady As Boolean
	Private lRetVal As Integer 'result of the SetNamedPipeHandleState API call
	Private hReadPipe As Integer 'handle for the read end of the pipe
	Private hWritePipe As Integer 'handle for the write end of the pipe
	Private lBytesRead As Integer 'the number of bytes actually read from the pipe
	''' <summary>
	''' The length matches the 4096 passed to ReadFile, so a read cannot overrun the buffer.
	''' </summary>
	Private sBuffer(4095) As Byte 'Buffer to store the output sent in the pipe from the child process (DOS app)
	''' <summary>
	''' The output is text in the system code page. A character split by the end of one read is
	''' kept here until the next read completes it.
	''' </summary>
	Private sDecoder As System.Text.Decoder = System.Text.Encoding.Default.GetDecoder()
	Const STARTF_USESTDHANDLES As Integer = &H100
	Const STARTF_USESHOWWINDOW As Integer = &H1S
	Const SW_HIDE As Short = 0
	Const PIPE_WAIT As Integer = &H0
	Const PIPE_NOWAIT As Integer = &H1
	Const PIPE_READMODE_BYTE As Integer = &H0
	Const PIPE_READMODE_MESSAGE As Integer = &H2
	Const PIPE_TYPE_BYTE As Integer = &H0
	Const PIPE_TYPE_MESSAGE As Integer = &H4

	Private hReadPipeData As Integer
	Private hWritePipeData As Integer

	'SECURITY_ATTRIBUTES Structure: This structure contains the security descriptor for an object
	'and specifies whether the handle retrieved by specifying this structure is inheritable.
	'
	'nLength: Specifies the size, in bytes, of this structure.
	'lpSecurityDecriptor: Pointer to a security descriptor for the object that controls the sharing of
	'                     it. If Null is specified for this member of the structure, the object gets
	'                     the default security descriptor.
	'bInheritHandle:  Specifies whether the returned handle is to be inherited. If this member is TRUE,
	'                 the newly created process inherits the handle.
	Private Structure SECURITY_ATTRIBUTES
		Dim nLength As Integer
		Dim lpSecurityDescriptor As Integer
		Dim bInheritHandle As Integer
	End Structure


	'STARTUPINFO Structure:  Specifies the window station, desktop, standard handles and appearance
	'                        of the main window for a processes at creation time.
	'
	'cb: Specifies the size, in bytes, of this structure.
	'lpReserved: Reserved; must be null.
	'lpDesktop: Pointer to a null-terminated string that specifies the name of the desktop for
	'           this process. If the desktop exists, the new process inherits the window station
	'           and desktop. If the specified desktop or window station does not exist, a new
	'           desktop or window station is created using the default attributes and associated
	'           with the new process. If IpDesktop is NULL (the most common case), the new
	'           process inherits the desktop and window station of its parent process.
	'lpTitle: Pointer to a null terminated string that is used for the title for the console window
	'         if a new console window is created. If lpTitle is NULL, the name of the executable
	'         mile is used as the window title instead. This parameter must be NULL for custom
	'         processes.
	'dwX: If dwX is CW_USEDEFAULT, the system selects the default position for the window's
	'     upper left corner and ignores the two members. If the window is an overlapped window,
	'     dX is the default horizontal position of the window.
	'dwY: If dwX is CW_USEDEFAULT, the system selects the default position for the window's
	'     upper left corner and ignores the two members. If the window is an overlapped window,
	'     dY is the default vertical position of the window.
	'dwXSize: If dwX is CW_USEDEFAULT, the system selects the default position for the window's
	'     upper left corner and ignores the two members. If the window is an overlapped window,
	'     dXSize is the default width of the window.
	'dwYSize: If dwX is CW_USEDEFAULT, the system selects the default position for the window's
	'     upper left corner and ignores the two members. If the window is an overlapped window,
	'     dYSize is the default height of the window.
	'dwXCountChars: If the application is a console application, this member specifies the screen
	'     buffer width, in character columns.
	'dwYCountChars: If the application is a console application, this member specifies the screen
	'     buffer height, in character rows.
	'dwFillAttribute: If the application is a console application, this member is the initial text and
	'     background colors of the console window.
	'dwFlags: This member is a bitfield that determines whether certain STARTUPINFO members are
	'     used when the process creates a window. The STARTF_USESHOWWINDOW flag must be specified
	'     for the wShowWindow member to take effect.
	'wShowWindow: If dwFlags speciifes STARTF_USESHOWWINDOW, this member can be any of the
	'     values that can be specified in the nCmdShow parameter for the ShowWindow API. Otherwise,
	'     this member is ignored.
	'cbReserved2: Reserved; must the zero.
	'lpReserved2: Reserved; must the Null.
	'hStdInput: If dwFlags specifies STARTF_USESTDHANDLES, this member is the standard input handle
	'     for the process. If hStdInput is INVALID_HANDLE_VALUE, the child process Is given Null As its
	'     standard input. If Not STARTF_USESTDHANDLES In dwFlags, hStdInput is ignored.
	'hStdOutput: If dwFlags specifies STARTF_USESTDHANDLES, this member is the standard output
	'     handle for the process. If hStdOutput is INVALID_HANDLE_VALUE, the child process does not
	'     receive a standard output handle. Even if STARTF_USESTDHANDLES is not specified in dwFlags,
	'     this member must have a valid value if the process is an MS-DOS-based application; the 16-bit
	'     shell passes this member to MS-DOS-based applications. A process can always display messages
	'     by writing to this handle. If STARTF_USESTDHANDLES is not specified in dwFlags, and the
	'     process is not an MS-DOS-based application, hStdOutput is ignored.
	'hStdError: If dwFlags specifies STARTF_USESTDHANDLES, this member is the standard error handle
	'     for the process. If the value of hStdError Is INVALID_HANDLE_VALUE, the child process is gives
	'     Null as its standard error handle. Even if STARTF_USESTDHANDLES is not specified in dwFlags,
	'     this member must have a valid value if the process is an MS-DOS-based application; the 16-bit
	'     shell passes this member to MS-DOS-based applications. A process can always display messages
	'     by writing to this handle. If STARTF_USESTDHANDLES Is not specified in dwFlags, and the
	'     process is not an MS-DOS-based application, hStdError is ignored.
	Private Structure STARTUPINFO
		Dim cb As Integer
		Dim lpReserved As Integer
		Dim lpDesktop As Integer
		Dim lpTitle As Integer
		Dim dwX As Integer
		Dim dwY As Integer
		Dim dwXSize As Integer
		Dim dwYSize As Integer
		Dim dwXCountChars As Integer
		Dim dwYCountChars As Integer
		Dim dwFillAttribute As Integer
		Dim dwFlags As Integer
		Dim wShowWindow As Short
		Dim cbReserved2 As Short
		Dim lpReserved2 As Integer
		Dim hStdInput As Integer
		Dim hStdOutput As Integer
		Dim hStdError As Integer
	End Structure


	'PROCESS_INFORMATION Structure: Contains identification and access information about the new process.
	Private Structure PROCESS_INFORMATION
		'hProcess: Handle to the newly created process. The handle is used to specify the process
		'          in all functions that perform operations on the process object.
		Dim hProcess As Integer

		'hThread: Handle to the primary thread of the newly created process. The handle is used to
		'         specify the thread in all functions that perform operations on the thread object.
		Dim hThread As Integer

		'dwProcessID: Specifies a value that can be used to identify a process.
		Dim dwProcessID As Integer

		'dwThreadID: Specifies a value that can be used to identify a thread.
		Dim dwThreadID As Integer
	End Structure
	Private Declare Function CreatePipe Lib "kernel32" (ByRef phReadPipe As Integer, ByRef phWritePipe As Integer, ByRef lpPipeAttributes As SECURITY_ATTRIBUTES, ByVal nSize As Integer) As Integer
	Private Declare Function SetNamedPipeHandleState Lib "kernel32" (ByVal hNamedPipe As Integer, ByRef lpMode As Integer, ByRef lpMaxCollectionCount As Integer, ByRef lpCollectDataTimeout As Integer) As Integer
	Private Declare Function ReadFile Lib "kernel32" (ByVal hFile As Integer, ByVal lpBuffer() As Byte, ByVal nNumberOfBytesToRead As Integer, ByRef lpNumberOfBytesRead As Integer, ByVal lpOverlapped As IntPtr) As Integer
	Private Declare Function WriteFile Lib "kernel32" (ByVal hFile As Integer, ByRef lpBuffer As IntPtr, ByVal nNumberOfBytesToWrite As Integer, ByRef lpNumberOfBytesWritten As Integer, ByVal lpOverlapped As IntPtr) As Integer
	Private Declare Function CloseHandle Lib "kernel32" (ByVal hHandle As Integer) As Integer
	Private Declare Function CreateProcess Lib "kernel32" Alias "CreateProcessA" (<System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpApplicationName As String, ByVal lpCommandLine As String, ByRef lpProcessAttributes As Integer, ByVal lpThreadAttributes As Integer, ByVal bInheritHandles As Integer, ByVal dwCreationFlags As Integer, ByRef lpEnvironment As Integer, <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpCurrentDirectory As String, ByRef lpStartupInfo As STARTUPINFO, ByRef lpProcessInformation As PROCESS_INFORMATION) As Integer
	Const WM_CLOSE As Integer = &H10
	Const WM_DESTROY As Integer = &H2
	Const WM_ENDSESSION As Integer = &H16
	Const PROCESS_TERMINATE As Integer = (&H1)
	Private Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
	Private Declare Function TerminateProcess Lib "kernel32" (ByVal hProcess As Integer, ByVal uExitCode As Integer) As Integer
	Private Declare Function OpenProcess Lib "kernel32" (ByVal dwDesiredAccess As Integer, ByVal bInheritHandle As Integer, ByVal dwProcessID As Integer) As Integer

	Private Structure OSVERSIONINFO
		Dim OSVSize As Integer
		Dim dwVerMajor As Integer
		Dim dwVerMinor As Integer
		Dim dwBuildNumber As Integer
		Dim PlatformID As Integer
		<VBFixedString(128), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=128)> Public szCSDVersion() As Char 'Maintenance string for PSS usage
	End Structure

	Const VER_PLATFORM_WIN32_WINDOWS As Short = 1
	Const VER_PLATFORM_WIN32_NT As Short = 2

	'KnownWindowHandle API
	Const GW_HWNDNEXT As Short = 2
	Const GW_CHILD As Short = 5
	Private Declare Function GetWindow Lib "user32" (ByVal hwnd As Integer, ByVal wCmd As Integer) As Integer
	Private Declare Function GetDesktopWindow Lib "user32" () As Integer
	Private Declare Function GetParent Lib "user32" (ByVal hwnd As Integer) As Integer
	Private Declare Function GetWindowThreadProcessId Lib "user32" (ByVal hwnd As Integer, ByRef lpdwprocessid As Integer) As Integer
	Private Declare Function GetVersionEx Lib "kernel32" Alias "GetVersionExA" (ByRef lpVersionInformation As OSVERSIONINFO) As Integer

	'WaitForSingleObject
	Const INFINITE As Short = -1
	Private Declare Function WaitForSingleObject Lib "kernel32" (ByVal hHandle As Integer, ByVal dwMilliseconds As Integer) As Integer
	''' <summary>
	''' This holds results from CreateProcess, CloseHandle and WaitForSingleObject in turn, and only
	''' the wait result is ever tested.
	''' </summary>
	Dim ReturnValue As Short

	'イベントの定義
	Event GotData(ByVal Data As String)
	Event CancelSuccess()
	Event CancelFail()
	Event Complete()
	Event Error_Renamed(ByVal Number As Short, ByVal Description As String)

	Private Sub Class_Initialize_Renamed()
		mReady = True
	End Sub
	
	'UPGRADE_NOTE: Class_Initialize はアップグレードされました。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'をクリックしてください。
	Public Sub New()
		MyBase.New()
		Class_Initialize_Renamed()
	End Sub
	
	''' <summary>
	''' This starts mCommand with redirected output and returns only after the process has ended,
	''' keeping the window responsive meanwhile.
	''' </summary>
	Public Function ExecuteCommand(Optional ByRef CommandLine As String = "") As String
		
		Dim ReturnStr As String
		Dim ProcessInfo As PROCESS_INFORMATION
		Dim uSecurity As SECURITY_ATTRIBUTES
		Dim uStartupInfo As STARTUPINFO

		ReturnStr = ""

		' An empty argument reruns the command stored by the previous call.
		If Len(CommandLine) > 0 Then mCommand = CommandLine


		' The three Integer fields give 12 bytes.
		uSecurity.nLength = Len(uSecurity)
		' -1 is True, so both ends of each pipe are inheritable by the child process.
		uSecurity.bInheritHandle = -1
		uSecurity.lpSecurityDescriptor = 0

		'Create the pipe that will be used to get data back from the child process
		lRetVal = CreatePipe(hReadPipe, hWritePipe, uSecurity, 0)

		'Make the read end of the pipe non-blocking. We must do this because
		' if the program waits for completion the UI will be blocked.
		lRetVal = CreatePipe(hReadPipeData, hWritePipeData, uSecurity, 0)
		' PIPE_NOWAIT makes ReadFile on this end return at once when the pipe is empty, so each
		' poll in INFORECEIVE never stalls the UI thread.
		lRetVal = SetNamedPipeHandleState(hReadPipe, PIPE_NOWAIT, 0, 0)

		'Populate the structure required to create the console
		uStartupInfo.cb = Len(uStartupInfo)

		'Added in to Set other properties for the Console
		uStartupInfo.dwFlags = STARTF_USESTDHANDLES Or STARTF_USESHOWWINDOW
		uStartupInfo.wShowWindow = SW_HIDE 'As part of adding in to hide DOS Screen set the STARTF_USESHOWWINDOW flag in the dwflags member of STARTUPINFO 
		'structure and specify SW_HIDE in the wShowWindow member.
		uStartupInfo.hStdOutput = hWritePipe
		uStartupInfo.hStdError = hWritePipe
		uStartupInfo.hStdInput = hReadPipeData

		Dim CreationFlags As Integer
		' An index outside 0 to 5, including -1 for no selection, leaves the creation flags 0, so
		' no priority class is requested.
		Select Case MainForm.CPUPriorityList.SelectedIndex
			Case 0
				CreationFlags = CommandObservMOD.PriorityClass.IDLE_PRIORITY_CLASS
			Case 1
				CreationFlags = CommandObservMOD.PriorityClass.BELOW_NORMAL_PRIORITY_CLASS
			Case 2
				CreationFlags = CommandObservMOD.PriorityClass.NORMAL_PRIORITY_CLASS
			Case 3
				CreationFlags = CommandObservMOD.PriorityClass.ABOVE_NORMAL_PRIORITY_CLASS
			Case 4
				CreationFlags = CommandObservMOD.PriorityClass.HIGH_PRIORITY_CLASS
			Case 5
				CreationFlags = CommandObservMOD.PriorityClass.REALTIME_PRIORITY_CLASS
		End Select
		' bInheritHandles = 1 is required for the child to receive the inheritable pipe ends. With
		' lpApplicationName null, the executable is the first token of mCommand.
		ReturnValue = CreateProcess(vbNullString, mCommand, 0, 0, 1, CreationFlags, 0, vbNullString, uStartupInfo, ProcessInfo)

		' The process handle travels to INFORECEIVE only through this text, which it converts back
		' with CInt, so this text must not be edited while polling runs.
		MainForm.hProcess.Text = CStr(ProcessInfo.hProcess)
		MainForm.hThread.Text = CStr(ProcessInfo.hThread)

		'Prepare the application for data return
		MainForm.InfoOuputTimer.Enabled = True

		'Close the write end of our pipe because the child process now has a handle 
		' and our app does not need to write to it
		ReturnValue = CloseHandle(hWritePipe)

		' The loop ends only when INFORECEIVE disables the timer after the process is signalled.
		' DoEvents lets pending window messages run during the wait, and Sleep keeps the loop from
		' spinning the CPU.
		Do While MainForm.InfoOuputTimer.Enabled = True
			Thread.Sleep(10)
			Application.DoEvents()
		Loop

		ExecuteCommand = ReturnStr
	End Function
	''' <summary>
	''' This is called repeatedly while the timer runs. Each call appends one chunk of output and
	''' stops polling once the process has ended.
	''' </summary>
	Function INFORECEIVE() As Object
		Dim Data As String
		Data = ""
		' This reads at most 4096 bytes, the buffer's length, and lBytesRead is 0 when nothing was
		' waiting.
		lRetVal = ReadFile(hReadPipe, sBuffer, 4096, lBytesRead, 0)
		' A timeout of 0 only tests whether the process has ended, without waiting.
		ReturnValue = WaitForSingleObject(CInt(MainForm.hProcess.Text), 0)
		' 258 is WAIT_TIMEOUT, meaning the process is still running. Any other result ends polling
		' once the pipe is read empty, so output still queued beyond these 4096 bytes is shown too.
		If Not ReturnValue = 258 Then
			' When lBytesRead is 0 nothing is appended.
			Do While lBytesRead > 0
				Dim Data1 As String
				' Line feeds are dropped and every carriage return becomes CR+LF, so "50%" CR
				' "60%" CR LF turns into two log lines. Bare CR progress updates therefore each
				' get their own line.
				Data1 = Replace(Received(), vbLf, "")
				Data1 = Replace(Data1, vbCr, vbCrLf)
				MainForm.INFORECEIVETEXT.AppendText(Data1)
				lRetVal = ReadFile(hReadPipe, sBuffer, 4096, lBytesRead, 0)
			Loop
			' Turning the timer off is what releases the wait loop in ExecuteCommand.
			MainForm.InfoOuputTimer.Enabled = False
			'状態出力タイマーを無効にし、ハンドルを閉じる
			ReturnValue = CloseHandle(CInt(MainForm.hProcess.Text))
			ReturnValue = CloseHandle(hReadPipe)
			ReturnValue = CloseHandle(hReadPipeData)
			ReturnValue = CloseHandle(hWritePipeData)
		Else
			If lBytesRead > 0 Then
				Dim Data2 As String
				Data2 = Replace(Received(), vbLf, "")
				Data2 = Replace(Data2, vbCr, vbCrLf)
				MainForm.INFORECEIVETEXT.AppendText(Data2)
			End If
		End If
		INFORECEIVE = Data

	End Function

	' The lBytesRead bytes just read, as text.
	Private Function Received() As String
		Dim Chars(sDecoder.GetCharCount(sBuffer, 0, lBytesRead) - 1) As Char
		sDecoder.GetChars(sBuffer, 0, lBytesRead, Chars, 0)
		Return New String(Chars)
	End Function

	Function WriteData(ByVal strData As String) As Integer

	End Function
	
	
End Class
