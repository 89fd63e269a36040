Option Strict Off
Option Explicit On

Module ShutDownModule

    ' Flags for ExitWindowsEx
    ' EWX_FORCE is added to the other flags to force the action
    Private Const EWX_LOGOFF As Short = 0
    Private Const EWX_SHUTDOWN As Short = 1
    Private Const EWX_REBOOT As Short = 2
    ''' <summary>
    ''' Forcing closes applications without asking them, so unsaved data in them can be lost.
    ''' </summary>
    Private Const EWX_FORCE As Short = 4


    ' Used for LookupPrivilegeValue
    Public Structure LUID
        Dim LowPart As Integer
        Dim HighPart As Integer
    End Structure

    ' Used to determine the OS version
    Public Structure OSVERSIONINFO
        Dim dwOSVersionInfoSize As Integer
        Dim dwMajorVersion As Integer            ' major version
        Dim dwMinorVersion As Integer            ' minor version
        Dim dwBuildNumber As Integer             ' build number
        Dim dwPlatformId As Integer              ' platform
        ''' <summary>
        ''' 128 characters matches the ANSI GetVersionExA layout, and it feeds the size computed in
        ''' IsWinNT.
        ''' </summary>
        <VBFixedString(128), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=128)> Public szCSDVersion As String
    End Structure

    ' The structure that we use to adjust privileges
    Public Structure TOKEN_PRIVILEGES
        ''' <summary>
        ''' Holds exactly one privilege entry: a 4-byte count, then an 8-byte LUID and 4-byte
        ''' attributes. For one privilege that is 4 + 12 = 16 bytes, the length EnableShutDown
        ''' passes.
        ''' </summary>
        Dim PrivilegeCount As Integer
        Dim pLuid As LUID
        Dim Attributes As Integer
    End Structure

    Const TOKEN_ADJUST_PRIVILEGES As Short = &H20s
    Const TOKEN_QUERY As Short = &H8s
    Const SE_PRIVILEGE_ENABLED As Short = &H2s
    Const ANYSIZE_ARRAY As Short = 0
    Const VER_PLATFORM_WIN32_NT As Short = 2

    Private Declare Function GetCurrentProcess Lib "kernel32" () As Integer
    Private Declare Function OpenProcessToken Lib "advapi32" (ByVal ProcessHandle As Integer, ByVal DesiredAccess As Integer, ByRef TokenHandle As Integer) As Integer
    Private Declare Function LookupPrivilegeValue Lib "advapi32"  Alias "LookupPrivilegeValueA"(ByVal lpSystemName As String, ByVal lpName As String, ByRef lpLuid As LUID) As Integer
    Private Declare Function AdjustTokenPrivileges Lib "advapi32" (ByVal TokenHandle As Integer, ByVal DisableAllPrivileges As Integer, ByRef NewState As TOKEN_PRIVILEGES, ByVal BufferLength As Integer, ByRef PreviousState As TOKEN_PRIVILEGES, ByRef ReturnLength As Integer) As Integer
    Private Declare Function ExitWindowsEx Lib "user32" (ByVal uFlags As Integer, ByVal dwReserved As Integer) As Integer
    Private Declare Function GetVersionEx Lib "kernel32" Alias "GetVersionExA" (ByRef lpVersionInformation As OSVERSIONINFO) As Integer

    Public Function IsWinNT() As Boolean

        Dim myVersionInfo As OSVERSIONINFO

        ' GetVersionEx requires the structure size to be set first. Five Integers plus the
        ' 128-character fixed string give 4*5 + 128 = 148 bytes.
        myVersionInfo.dwOSVersionInfoSize = Len(myVersionInfo)

        GetVersionEx(myVersionInfo)
        ' Platform id 2 identifies the NT family.
        IsWinNT = (myVersionInfo.dwPlatformId = VER_PLATFORM_WIN32_NT)

    End Function

    ' Get the current process token handle so we can get shutdown
    '   privilege.
    Private Sub EnableShutDown()
        Dim hdlProcessHandle As Integer
        Dim hdlTokenHandle As Integer

        ' Used for lookupprivilegevalue
        Dim tmpLuid As LUID

        ' Holds information about a token
        Dim tkp, tkpNewButIgnored As TOKEN_PRIVILEGES

        ' start with a handle to the current process
        hdlProcessHandle = GetCurrentProcess()

        ' next open the process' access token
        OpenProcessToken(hdlProcessHandle, (TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY), hdlTokenHandle)

        ' get the LUID for shutdown privilege
        LookupPrivilegeValue("", "SeShutdownPrivilege", tmpLuid)

        ' One privilege to set 
        tkp.PrivilegeCount = 1

        ' Enable it, SE_PRIVILEGE_ENABLED defined in an API header
        '    but not in VB's
        tkp.Attributes = SE_PRIVILEGE_ENABLED

        ' Specify which privilege we are setting, which is the LUID for
        '    shutdown privilege
        tkp.pLuid = tmpLuid

        ' Enable the shutdown privilege in the access token of this process
        AdjustTokenPrivileges( _
        hdlTokenHandle, _
        False, _
        tkp, _
        4 + (12 * tkp.PrivilegeCount), _
        tkpNewButIgnored, _
        4 + (12 * tkpNewButIgnored.PrivilegeCount))

    End Sub

    ' Activate the shutdown, checking to see if this is Windows NT
    '    first, and if so, enabling shutdown privilege in the process
    '    access token.
    Public Sub ShutDownNT(ByRef Force As Boolean)
        Dim flgs As Integer

        ' The default shutdown so that it shutdowns other processes 
        '    before shutdown
        flgs = EWX_SHUTDOWN

        ' Whether if force or not ?, 4 is for force
        If Force Then
            ' Flags are combined by addition because they are distinct bits (logoff 0, shutdown 1,
            ' reboot 2, force 4). A forced shutdown is 1 + 4 = 5.
            flgs = flgs + EWX_FORCE
        End If

        ' Perform the shut down by first activate shutdown privilige 
        ' if this is NT system

        If IsWinNT() Then
            ' On NT-family systems the shutdown privilege must be enabled before ExitWindowsEx, or
            ' the shutdown request is refused.
            EnableShutDown()
        End If
        ExitWindowsEx(flgs, 0)

    End Sub

    ' Activate the restart, checking whether if this is Windows NT
    '    and enabling the activation in the process access token
    ' Similar to the shutdown code
    Public Sub RebootNT(ByRef Force As Boolean)
        Dim flgs As Integer

        flgs = EWX_REBOOT
        If Force Then
            flgs = flgs + EWX_FORCE
        End If

        If IsWinNT() Then
            ' Reboot needs the same shutdown privilege as shutdown.
            EnableShutDown()
        End If
        ExitWindowsEx(flgs, 0)

    End Sub

    ' LogOff 
    Public Sub LogOffNT(ByRef Force As Boolean)

        Dim flgs As Integer

        flgs = EWX_LOGOFF
        If Force Then
            flgs = flgs + EWX_FORCE
        End If
        ' Logging off the caller's own session needs no shutdown privilege, so EnableShutDown is
        ' not called here.
        ExitWindowsEx(flgs, 0)

    End Sub

End Module
