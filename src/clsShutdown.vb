Imports System.Runtime.InteropServices

''' <summary>
''' Holds the Win32 declarations for ending the session; AdjustToken enables the shutdown privilege
''' in the current process token, which ExitWindowsEx needs for shutdown, reboot and power-off but
''' not for logoff.
''' </summary>
Public Class clsShutdown

    ''' <summary>
    ''' The values are bits, so EWX_FORCE combines with another by Or, e.g. EWX_SHUTDOWN Or
    ''' EWX_FORCE = 5.
    ''' </summary>
    Public Enum ExitWindows As Integer
        EWX_LOGOFF = 0
        EWX_SHUTDOWN = 1
        EWX_REBOOT = 2
        EWX_FORCE = 4
        EWX_POWEROFF = 8
    End Enum

    Private Const TOKEN_ADJUST_PRIVILEGES As Integer = &H20
    Private Const TOKEN_QUERY As Integer = &H8
    Private Const SE_PRIVILEGE_ENABLED As Integer = &H2
    Private Const SE_SHUTDOWN_NAME As String = "SeShutdownPrivilege"

    ''' <summary>
    ''' Pack:=1 keeps the 8-byte Luid at offset 4, as in the native structure with one privilege
    ''' entry, 16 bytes in all.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Private Structure TOKEN_PRIVILEGES
        Public PrivilegeCount As Integer
        Public Luid As Long
        Public Attributes As Integer
    End Structure

    Public Declare Function ExitWindowsEx Lib "user32.dll" _
    (ByVal uFlags As ExitWindows, ByVal dwReason As Integer) As Boolean

    Private Declare Function OpenProcessToken Lib "advapi32.dll" _
    (ByVal ProcessHandle As IntPtr, ByVal DesiredAccess As Integer, ByRef TokenHandle As IntPtr) As Boolean

    Private Declare Ansi Function LookupPrivilegeValue Lib "advapi32.dll" Alias "LookupPrivilegeValueA" _
    (ByVal lpSystemName As IntPtr, ByVal lpName As String, ByRef lpLuid As Long) As Boolean

    Private Declare Function AdjustTokenPrivileges Lib "advapi32.dll" _
    (ByVal TokenHandle As IntPtr, ByVal DisableAllPrivileges As Boolean, ByRef NewState As TOKEN_PRIVILEGES, _
     ByVal BufferLength As Integer, ByVal PreviousState As IntPtr, ByVal ReturnLength As IntPtr) As Boolean

    ' このプロセスのトークンでシャットダウン特権を有効にする
    Public Shared Sub AdjustToken()
        Dim token As IntPtr
        Dim tp As New TOKEN_PRIVILEGES
        OpenProcessToken(Process.GetCurrentProcess.Handle, TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY, token)
        tp.PrivilegeCount = 1
        tp.Attributes = SE_PRIVILEGE_ENABLED
        LookupPrivilegeValue(IntPtr.Zero, SE_SHUTDOWN_NAME, tp.Luid)
        ' False keeps the other privileges as they are; length 0 and null pointers ask for no copy
        ' of the previous state.
        AdjustTokenPrivileges(token, False, tp, 0, IntPtr.Zero, IntPtr.Zero)
    End Sub

End Class
