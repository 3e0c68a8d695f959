Imports System.Runtime.InteropServices

''' <summary>
''' Windows のサインアウト／シャットダウンを Win32 API で実行する
''' </summary>
Public Class cls_SessionEnding

    ''' <summary>
    ''' Flags lets values be combined with Or. For example, EWX_POWEROFF Or EWX_FORCEIFHUNG gives
    ''' &amp;H18. EWX_LOGOFF is zero, so it adds no bit to a combination.
    ''' </summary>
    <Flags>
    Public Enum ExitWindows As Integer
        EWX_LOGOFF = &H0
        EWX_SHUTDOWN = &H1
        EWX_REBOOT = &H2
        EWX_FORCE = &H4
        EWX_POWEROFF = &H8
        EWX_FORCEIFHUNG = &H10
    End Enum

    ''' <summary>
    ''' Pack:=1 puts the fields back to back with no padding: the count at offset 0, the 8-byte Long
    ''' LUID at 4, and the attributes at 12, for 16 bytes in all.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)>
    Private Structure TOKEN_PRIVILEGES
        ''' <summary>
        ''' A count of 1 means only the single Luid and Attributes pair follows.
        ''' </summary>
        Public PrivilegeCount As Integer
        Public Luid As Long
        Public Attributes As Integer
    End Structure

    Private Const TOKEN_QUERY As Integer = &H8
    Private Const TOKEN_ADJUST_PRIVILEGES As Integer = &H20
    Private Const SE_PRIVILEGE_ENABLED As Integer = &H2
    Private Const SE_SHUTDOWN_NAME As String = "SeShutdownPrivilege"

    Public Declare Function ExitWindowsEx Lib "user32.dll" (ByVal uFlags As ExitWindows, ByVal dwReason As Integer) As Boolean
    Private Declare Function GetCurrentProcess Lib "kernel32.dll" () As IntPtr
    Private Declare Function OpenProcessToken Lib "advapi32.dll" (ByVal ProcessHandle As IntPtr, ByVal DesiredAccess As Integer, ByRef TokenHandle As IntPtr) As Boolean
    ''' <summary>
    ''' Auto picks the ANSI or Unicode entry point to match the string arguments. Nothing for
    ''' lpSystemName looks the privilege up on the local system.
    ''' </summary>
    Private Declare Auto Function LookupPrivilegeValue Lib "advapi32.dll" (ByVal lpSystemName As String, ByVal lpName As String, ByRef lpLuid As Long) As Boolean
    Private Declare Function AdjustTokenPrivileges Lib "advapi32.dll" (ByVal TokenHandle As IntPtr, ByVal DisableAllPrivileges As Boolean, ByRef NewState As TOKEN_PRIVILEGES, ByVal BufferLength As Integer, ByVal PreviousState As IntPtr, ByVal ReturnLength As IntPtr) As Boolean
    Private Declare Function CloseHandle Lib "kernel32.dll" (ByVal hObject As IntPtr) As Boolean

    ''' <summary>
    ''' シャットダウン特権（SeShutdownPrivilege）を自プロセスに与える
    ''' </summary>
    Public Shared Sub AdjustToken()
        Dim hToken As IntPtr = IntPtr.Zero
        ' If the token cannot be opened with both rights, the sub returns and the caller is not
        ' told.
        If Not OpenProcessToken(GetCurrentProcess(), TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY, hToken) Then Exit Sub

        Dim tp As New TOKEN_PRIVILEGES With {.PrivilegeCount = 1, .Attributes = SE_PRIVILEGE_ENABLED}
        If LookupPrivilegeValue(Nothing, SE_SHUTDOWN_NAME, tp.Luid) Then
            ' False for DisableAllPrivileges changes only the listed privilege. A zero length and
            ' null pointers ask for no previous state back.
            AdjustTokenPrivileges(hToken, False, tp, 0, IntPtr.Zero, IntPtr.Zero)
        End If
        ' Reached whether or not the lookup succeeded, so the opened token handle is always
        ' closed.
        CloseHandle(hToken)
    End Sub

End Class
