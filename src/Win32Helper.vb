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
    ''' Returns another process of this program, not the current one, or Nothing.
    ''' </summary>
    Public Shared Function GetRunningInstance(ByVal processName As String) As Process
        For Each p As Process In Process.GetProcesses()
            If p.Id <> Process.GetCurrentProcess.Id AndAlso RunsProgram(p, processName) Then Return p
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Mono names only its own process after the program; another one is named after the runtime
    ''' (mono-sgen), and its command line names the program's .exe.
    ''' </summary>
    Private Shared Function RunsProgram(ByVal p As Process, ByVal processName As String) As Boolean
        Try
            If p.ProcessName = processName Then Return True
            If Not p.ProcessName.StartsWith("mono") Then Return False
            For Each arg As String In IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Split(ChrW(0))
                If IO.Path.GetFileName(arg) = processName & ".exe" Then Return True
            Next
        Catch
            'The process has ended, or its command line cannot be read.
        End Try
        Return False
    End Function

    Public Shared Function ShowWindow(ByVal hWnd As IntPtr, ByVal nCmdShow As ShowWindowCommand) As Boolean
        Return False
    End Function

    Public Shared Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
        Return False
    End Function
End Class
