Imports System.Runtime.InteropServices

Module CommandObservMOD

    ''' <summary>
    ''' The Win32 priority classes, used both for this program's own process and as the creation
    ''' flags of the tools it starts.
    ''' </summary>
    Public Enum PriorityClass
        IDLE_PRIORITY_CLASS = &H40
        BELOW_NORMAL_PRIORITY_CLASS = &H4000
        NORMAL_PRIORITY_CLASS = &H20
        ABOVE_NORMAL_PRIORITY_CLASS = &H8000
        HIGH_PRIORITY_CLASS = &H80
        REALTIME_PRIORITY_CLASS = &H100
    End Enum

    Public Sub SetPriority(ByVal Priority As PriorityClass)
        System.Diagnostics.Process.GetCurrentProcess.PriorityClass = CType(Priority, System.Diagnostics.ProcessPriorityClass)
    End Sub

    ' The class name is passed as vbNullString, which only an LPStr parameter hands on as NULL.
    Public Declare Function FindWindow Lib "user32" Alias "FindWindowA" (<MarshalAs(UnmanagedType.LPStr)> ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

End Module
