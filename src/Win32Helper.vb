''' <summary>
''' Finds another running copy of this program for the single-instance check in Form_Main_Load.
''' There is no Windows window manager to call here, so ShowWindow and SetForegroundWindow only
''' report that nothing was done.
''' </summary>
Public Class Win32Helper
    Public Enum ShowWindowCommand
        Normal = 1
    End Enum

    ''' <summary>
    ''' Returns another process of that name, not the current one, or Nothing.
    ''' </summary>
    Public Shared Function GetRunningInstance(ByVal processName As String) As Process
        For Each p As Process In Process.GetProcessesByName(processName)
            If p.Id <> Process.GetCurrentProcess.Id Then Return p
        Next
        Return Nothing
    End Function

    Public Shared Function ShowWindow(ByVal hWnd As IntPtr, ByVal nCmdShow As ShowWindowCommand) As Boolean
        Return False
    End Function

    Public Shared Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
        Return False
    End Function
End Class
