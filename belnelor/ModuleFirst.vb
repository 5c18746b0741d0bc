''' <summary>
''' Handles startup when the text-to-speech program is launched, and holds state shared across the
''' process. FirstMain reads the command line and looks for an already running main window by its
''' WinForms class and by the title built in ModuleLanguageUIConstant. It then ends this process,
''' forwards the request to the running window as WM_MyMsg codes or text, opens a dialog, or returns
''' so normal startup continues. The module also declares the hotkey and atom API entry points with
''' their modifier flags, the ad arrays, OS-version fields, and the app-info and hotkey structures
''' that other code fills in.
''' </summary>
Module ModuleFirst
    Public Const WM_HOTKEY As Integer = &H312
    ''' <summary>
    ''' The MOD_ flags are separate bits, so they combine with Or: Ctrl+Alt is &amp;H3 and
    ''' Ctrl+Shift is &amp;H6.
    ''' </summary>
    Public Const MOD_Alt As Integer = &H1
    Public Const MOD_Ctrl As Integer = &H2
    Public Const MOD_Shift As Integer = &H4
    Public Declare Function RegisterHotKey Lib "user32" (ByVal hwnd As Integer, ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vkey As Integer) As Integer
    Public Declare Function UnregisterHotKey Lib "user32" (ByVal hwnd As Integer, ByVal id As Integer) As Integer
    Public Declare Function GlobalAddAtom Lib "kernel32.dll" Alias "GlobalAddAtomA" (ByVal lpString As String) As Short
    Public Declare Function GlobalDeleteAtom Lib "kernel32" (ByVal nAtom As Integer) As Integer

    Public isPauseAds_Boolean As Boolean

    Public MustToUpdate_Boolean As Boolean


    '显示广告
    Public Show_Ads_L_Boolean(100) As Boolean
    '显示广告间隔
    Public Show_Ads_Interval_Int32(100) As Integer
    ''' <summary>
    ''' Each ad array is declared with upper bound 100, so it has 101 slots, indexes 0 through 100.
    ''' </summary>
    Public Ads_Queue_Position_UShort(100) As UInt16
    Public AdsCurrentUrl_String(100) As String


    '操作系统版本号
    Public WinVersion_String As String
    '判断是不是Win Vista
    Public isOSVista As Boolean
    '操作系统位数 32 64 32/64 10
    Public OS_UInt16 As UInt16
    '操作系统位数 说明是 32还是64位
    Public OS_Bit_UInt16 As UInt16

    ''' <summary>
    ''' MyApps is a Structure, so MyApp is a value stored in the module. Setting
    ''' MyApp.AppName_String changes the shared copy, but assigning MyApp to a local variable copies
    ''' it, and later edits to the local are not seen elsewhere.
    ''' </summary>
    Public MyApp As MyApps
    Public isToDrawAccessKeyUnderline_Boolean As Boolean
    Public Structure MyApps
        Public AppEmail_String As String
        Public MainAppTitle_String As String
        Public AppSiteUrl_String As String
        Public AppURL_String As String
        Public CopyRight_String As String
        Public MainExeFile_String As String
        Public MainAppPath_String As String
        Public Msg_BoxTitle_String As String
        Public AppName_String As String
        Public AppVersion_String As String
    End Structure

    '定义启动时传入的命令行参数
    Public Command_String As String
    Public CommandLen_Integer As Integer
    Private hMainApp_Integer As Integer
    Private hTextBox1_Integer As Integer
    '处理命令行参数的函数
    Public Sub FirstMain()
        ' Command() gives everything after the executable name as one string. Trimming it means an
        ' argument made only of spaces counts as no argument.
        Command_String = Command().Trim '取命令行参数
        CommandLen_Integer = Command_String.Length '命令行参数的长度

        '寻找主窗体必须放在退出判断前面，因为在处理是写到注册表要用到主窗体句柄
        hMainApp_Integer = FindWindowEx(0, 0, "WindowsForms10.Window.8.app.0.378734a", ModuleLanguageUIConstant.MainFormTitle_Str)

        '说明不需要做任何操作
        If hMainApp_Integer <> 0 And CommandLen_Integer = 0 Then
            End
        End If

        '如果没有命令行参数，显示 主窗体
        If CommandLen_Integer = 0 Then
            ' Returning without End leaves this process running, so startup goes on to show the
            ' main form as the first instance.
            Exit Sub
        End If

        '假设有命令行，判断命令行的处理过程

        Dim isEndWithTmp As Boolean
        Dim tmpSR As System.IO.StreamReader
        Dim TmpFilePath_String As String

        ' Each command code below is 32 hex characters plus "_" and two digits, 35 characters in
        ' all, so only a string of exactly that length can match a Case. A 35-character text that
        ' matches no code falls through and is not sent as text.
        If CommandLen_Integer = 35 Then

            ' hMainApp_Integer is nonzero only when a top-level window matched both the WinForms
            ' class name and MainFormTitle_Str. A change to the title or version constants
            ' therefore makes every launch take this branch.
            If hMainApp_Integer = 0 Then '如果主窗体没有启动

                Select Case Command_String
                    Case "215C16F7337A4F609D5B36E09D06A915_01"
                        If FindWindowEx(0, 0, "WindowsForms10.Window.8.app.0.378734a", "Select Voice") = 0 Then
                            ' The "Select Voice" title check above keeps a second copy of this
                            ' dialog from opening.
                            SelectVoice.LoadTTS()
                            SelectVoice.ShowDialog()
                        End If
                        End
                    Case "215C16F7337A4F609D5B36E09D06A915_02"
                        SendMessage(hMainApp_Integer, WM_MyMsg, 102, 0)
                        End
                    Case "215C16F7337A4F609D5B36E09D06A915_03"
                        SendMessage(hMainApp_Integer, WM_MyMsg, 103, 0)
                        End
                    Case "215C16F7337A4F609D5B36E09D06A915_00"
                        ' _00 has no End after its dialog, so once the installing window closes,
                        ' FirstMain returns and normal startup continues.
                        FormInstallingShow.ShowDialog()
                    Case Else
                        '啥也不干
                End Select

            Else  '如果主窗体已经启动了，执行下面的语句，当然有的命令行不需要执行也没关系

                Select Case Command_String
                    Case "215C16F7337A4F609D5B36E09D06A915_01"
                        If FindWindowEx(0, 0, "WindowsForms10.Window.8.app.0.378734a", "Select Voice") = 0 Then
                            ' With the main form running, _01 asks it through message 101 instead
                            ' of opening the dialog here. If a "Select Voice" window already
                            ' exists, nothing is sent and this process does not End at this point.
                            SendMessage(hMainApp_Integer, WM_MyMsg, 101, 0)
                            End
                        End If
                    Case "215C16F7337A4F609D5B36E09D06A915_02"
                        SendMessage(hMainApp_Integer, WM_MyMsg, 102, 0)
                        End
                    Case "215C16F7337A4F609D5B36E09D06A915_03"
                        SendMessage(hMainApp_Integer, WM_MyMsg, 103, 0)
                        End
                    Case Else
                        '啥也不干
                End Select

            End If

            '解除程序的注册表记录，包括启动运行，IE工具栏，右键菜单，Just For Uninstall 但是不删除程序文件
            If Command_String = "215C16F7337A4F609D5B36E09D06A915_99" Then
                ' Neither Select block has a Case for _99, so this check is reached whether or not
                ' the main form is running.
                If hMainApp_Integer <> 0 Then '如果程序在运行，那么发消息，让程序从注册表中删除主程序的运行
                    SendMessage(hMainApp_Integer, WM_MyMsg, 99, 0)
                End If
                ' The install info's key depends on the system's bits, which GetOSVersion sets.
                GetOSVersion()
                CInstallSet32 = New ClassInstallSet32
                CInstallSet32.AppInfo_RegDel()
                CInstallSet32.TxtFileRightClick_RegDel()
                CInstallSet32.IEToolBar_RegDel()
                CInstallSet32.IERightClick_RegDel()
                CInstallSet32 = Nothing
                End
            End If

        Else '非命令行编码情况

            ' The name test must run before Command_String is replaced by the file's contents
            ' below. Right returns the whole string when it is shorter than 11 characters, so a
            ' short argument matches only if it is exactly that name.
            isEndWithTmp = False

            ' 11 is the length of "galtezo.tmp". Only files with that ending are deleted after
            ' being read.
            If Right(Command_String, 11) = "galtezo.tmp" Then
                isEndWithTmp = True
            End If

            ' Only an argument under 256 characters that names an existing file is read; otherwise
            ' the argument itself is the text. For example, "C:\a\xgaltezo.tmp" is read and then
            ' deleted, while "C:\a\x.txt" is read and kept.
            If CommandLen_Integer < 256 And System.IO.File.Exists(Command_String) Then
                ' The path is kept here because the next lines overwrite Command_String with the
                ' file's text, and the delete still needs the path.
                TmpFilePath_String = Command_String
                ' Encoding.Default is the system ANSI code page. This StreamReader constructor
                ' still switches encoding if the file starts with a byte-order mark.
                tmpSR = New System.IO.StreamReader(Command_String, System.Text.Encoding.Default)
                Command_String = tmpSR.ReadToEnd
                tmpSR.Close()
                If isEndWithTmp = True Then
                    System.IO.File.Delete(TmpFilePath_String)
                End If
            End If

            If hMainApp_Integer <> 0 Then '如果程序在运行，那么发消息，让程序朗读这段文字
                ' This takes the first child of the main form whose class is the WinForms EDIT
                ' class.
                hTextBox1_Integer = FindWindowEx(hMainApp_Integer, 0, "WindowsForms10.EDIT.app.0.378734a", Nothing)
                ' SendMessage waits for each message to be handled. The text box therefore holds
                ' the new text before the running form handles 103, 109 and 100, in that order.
                SendMessage(hTextBox1_Integer, WM_SETTEXT, 0, Command_String)
                SendMessage(hMainApp_Integer, WM_MyMsg, 103, 0)
                SendMessage(hMainApp_Integer, WM_MyMsg, 109, 0)
                SendMessage(hMainApp_Integer, WM_MyMsg, 100, 0)
                End
            End If

        End If

    End Sub


    ''' <summary>
    ''' HotKey holds a Speak binding and a Stop binding. Each has a Boolean, its modifiers as text
    ''' and as a number, its key name, and an ID number.
    ''' </summary>
    Public HotKey As SystemWideHotKeys
    Public Structure SystemWideHotKeys
        Public Speak_Boolean As Boolean
        Public SpeakModifiers_String As String
        Public SpeakModifiers_UShort As UInt16
        Public SpeakKey_String As String
        Public SpeakHotKeyID_Int32 As Integer

        Public Stop_Boolean As Boolean
        Public StopModifiers_String As String
        Public StopModifiers_UShort As UInt16
        Public StopKey_String As String
        Public StopHotKeyID_Int32 As Integer
    End Structure


End Module
