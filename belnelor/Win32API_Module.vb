' Collects the Win32 imports and message constants that the program uses to find windows, set
' their text with SendMessage, play sounds, join the clipboard viewer chain, and handle
' session-end, system-command and mixer-change messages. Its custom message numbers sit inside the
' WM_APP private range.
Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices

Module Win32API_Module
    Declare Function GetSystemDefaultLangID Lib "kernel32" () As Short
    '--------------------------------------------------------------'into the clipboard----------------------
    <DllImport("user32", EntryPoint:="FindWindowEx")> _
    Public Function FindWindowEx(ByVal hWnd1 As Integer, ByVal hWnd2 As Integer, ByVal lpsz1 As String, ByVal lpsz2 As String) As Integer
    End Function
    <DllImport("user32", EntryPoint:="SendMessage", CharSet:=CharSet.Auto)> _
    Public Function SendMessage(ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As String) As Integer
    End Function
    Public Const WM_SETTEXT As Short = &HCs
    '------------------------------------------------------
    Public Const WM_LBUTTONDOWN As Short = &H201s
    Public Const WM_LBUTTONUP As Short = &H202s
    '----------------------------------------------------------
    <DllImport("Winmm", EntryPoint:="PlaySound")> _
    Public Function PlaySound(ByVal pszSound As String, ByVal hmod As IntPtr, ByVal fdwSound As UInt32) As Boolean
    End Function
    '-----------------------------------------------------
    Declare Auto Function SetClipboardViewer Lib "user32" (ByVal HWnd As IntPtr) As IntPtr
    Declare Auto Function ChangeClipboardChain Lib "user32" (ByVal HWnd As IntPtr, ByVal HWndNext As IntPtr) As Boolean
    Public Const WM_DRAWCLIPBOARD As Short = &H308s
    Public Const WM_CHANGECBCHAIN As Short = &H30Ds
    Public Const WM_COPYDATA As Short = &H4As

    ''' <summary>
    ''' These flags are combined with Or for PlaySound. SND_FILENAME makes pszSound a file path, and
    ''' SND_LOOP only works together with SND_ASYNC.
    ''' </summary>
    Public Const SND_ASYNC_UInt32 As UInt32 = &H1
    Public Const SND_LOOP_UInt32 As UInt32 = &H8
    Public Const SND_FILENAME_UInt32 As UInt32 = &H20000
    Public isGot_WM_QUERYENDSESSION As Boolean
    Public Const WM_QUERYENDSESSION As UInt32 = &H11
    Public Const WM_ENDSESSION As UInt32 = &H16
    '32768 &H8000&
    Public Const WM_APP As Integer = &H8000&
    '49151 &HBFFF
    Public Const WM_APP_end As Integer = &HBFFF
    '34757   初步定为双击系统托盘
    Public Const WM_MyMsg As Integer = &H87C5&
    '34758   发送到主程序
    Public Const WM_MyMsg_toGalteZo As Integer = &H87C6&
    '----------------------------------------------------'发送系统事件
    Public Const WM_SYSCOMMAND As Integer = &H112&
    '头文件mmsystem.h中定义的声音混合器常量

    Public Const MM_MIXM_LINE_CHANGE As UInteger = &H3D0
    '混合器线路改变
    Public Const MM_MIXM_CONTROL_CHANGE As UInteger = &H3D1
    '混合器控制改变
    Public Const MIXER_OBJECTF_HMIXER As Integer = &H80000000
    '获取控制行参数时使用

End Module
