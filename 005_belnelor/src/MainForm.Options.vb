Partial Public Class MainForm

    ''' <summary>
    ''' True while the main window is in the clipboard viewer chain, so it joins and leaves it once.
    ''' </summary>
    Private IsInClipboardChain_Boolean As Boolean

    ''' <summary>
    ''' SendMessage with a window handle in lParam, to pass the clipboard chain messages on.
    ''' </summary>
    Private Declare Function SendMessageHWnd Lib "user32" Alias "SendMessage" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

    Private Sub MainForm_MenuStrip1_Settings_Options_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Settings_Options.Click
        OptionsForm.ShowDialog()
        ' The settings take the colours Options gave the window, so they are saved at exit.
        MainControlsSet.ForeColor_Color = TextBox1.ForeColor
        MainControlsSet.TextBackColor_Color = TextBox1.BackColor
        MainControlsSet.BackColor_Color = Me.BackColor
        MainControlsSet.MiddleTextColor_Color = LabelDeclare.ForeColor
        MainControlsSet.BottomTextColor_Color = LabelVolume.ForeColor
        SetClipboardWatch()
    End Sub

    Private Sub MainForm_MenuStrip1_Settings_MonitorClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Settings_MonitorClipboard.Click, ToolStripMenuItem_Clipboard.Click
        MainControlsSet.Watchclipboard_Boolean = Not MainControlsSet.Watchclipboard_Boolean
        SetClipboardWatch()
    End Sub

    ''' <summary>
    ''' The two Watch Clipboard ticks follow MainControlsSet.Watchclipboard_Boolean, and the main
    ''' window joins or leaves the clipboard viewer chain with it.
    ''' </summary>
    Private Sub SetClipboardWatch()
        MainForm_MenuStrip1_Settings_MonitorClipboard.Checked = MainControlsSet.Watchclipboard_Boolean
        ToolStripMenuItem_Clipboard.Checked = MainControlsSet.Watchclipboard_Boolean
        If MainControlsSet.Watchclipboard_Boolean Then
            If IsInClipboardChain_Boolean Then Exit Sub
            NextClipBoardViewerHWnd_IntPtr = SetClipboardViewer(Me.Handle)
            IsInClipboardChain_Boolean = True
        Else
            LeaveClipboardChain()
        End If
    End Sub

    ''' <summary>
    ''' Takes the main window out of the clipboard viewer chain, joining its neighbours.
    ''' </summary>
    Private Sub LeaveClipboardChain()
        If Not IsInClipboardChain_Boolean Then Exit Sub
        ChangeClipboardChain(Me.Handle, NextClipBoardViewerHWnd_IntPtr)
        NextClipBoardViewerHWnd_IntPtr = IntPtr.Zero
        IsInClipboardChain_Boolean = False
    End Sub

    ''' <summary>
    ''' WM_HOTKEY of the speak or stop hotkey, and the clipboard chain messages. True when the
    ''' message was handled here.
    ''' </summary>
    Private Function HandleSystemMessage(ByRef m As Message) As Boolean
        Select Case m.Msg
            Case WM_HOTKEY
                If HotKey.Speak_Boolean And m.WParam.ToInt32 = HotKey.SpeakHotKeyID_Int32 Then
                    ButtonSpeak_Click(ButtonSpeak, New EventArgs)
                    Return True
                End If
                If HotKey.Stop_Boolean And m.WParam.ToInt32 = HotKey.StopHotKeyID_Int32 Then
                    ButtonStop_Click(ButtonStop, New EventArgs)
                    Return True
                End If
            Case WM_DRAWCLIPBOARD
                If MainControlsSet.Watchclipboard_Boolean And Clipboard.ContainsText Then SpeakNewText(Clipboard.GetText)
                If NextClipBoardViewerHWnd_IntPtr <> IntPtr.Zero Then SendMessageHWnd(NextClipBoardViewerHWnd_IntPtr, m.Msg, m.WParam, m.LParam)
                Return True
            Case WM_CHANGECBCHAIN
                ' wParam is the window leaving the chain, lParam the one after it.
                If m.WParam = NextClipBoardViewerHWnd_IntPtr Then
                    NextClipBoardViewerHWnd_IntPtr = m.LParam
                ElseIf NextClipBoardViewerHWnd_IntPtr <> IntPtr.Zero Then
                    SendMessageHWnd(NextClipBoardViewerHWnd_IntPtr, m.Msg, m.WParam, m.LParam)
                End If
                Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Puts a text from outside (the clipboard, the IE entry's file) in the box and reads it aloud
    ''' from its start, in place of any reading going on.
    ''' </summary>
    Private Sub SpeakNewText(ByVal Text_String As String)
        ButtonStop_Click(ButtonStop, New EventArgs)
        TextBox1.Text = Text_String
        TextBox1.Select(0, 0)
        ButtonSpeak_Click(ButtonSpeak, New EventArgs)
    End Sub

    ''' <summary>
    ''' The IE entry's page writes the text to speak to the TextFileToSpeak file of the install
    ''' key (AppInfo_RegWrite); when that file is there, its text is read aloud and it is deleted.
    ''' </summary>
    Private Sub TimerIERightClick_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerIERightClick.Tick
        On Error Resume Next
        Dim RegK As Microsoft.Win32.RegistryKey
        If OS_Bit_UInt16 = 64 Then
            RegK = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWaRE\Wow6432Node\GalteZo", False)
        Else
            RegK = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWaRE\GalteZo", False)
        End If
        If RegK Is Nothing Then Exit Sub
        ' The full path, as the file functions take it (Mono maps a backslashed path only when it
        ' is absolute).
        Dim TextFile_String As String = System.IO.Path.GetFullPath(RegK.GetValue("TextFileToSpeak", ""))
        RegK.Close()
        If Not System.IO.File.Exists(TextFile_String) Then Exit Sub
        SpeakNewText(ReadTextFile(TextFile_String, 1))
        System.IO.File.Delete(TextFile_String)
    End Sub

    ''' <summary>
    ''' Reads the speak and stop hotkeys from Software\GalteZo\MainControlsSet and registers them
    ''' for the main window. Load calls it.
    ''' </summary>
    Public Sub LoadSystemWideHotKeys()
        On Error Resume Next
        Dim RegK As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\GalteZo\MainControlsSet", False)
        If Not RegK Is Nothing Then
            HotKey.Speak_Boolean = RegK.GetValue("Speak_Boolean", 0) <> 0
            HotKey.SpeakModifiers_String = RegK.GetValue("SpeakModifiers_String", "")
            HotKey.SpeakKey_String = RegK.GetValue("SpeakKey_String", "")
            HotKey.Stop_Boolean = RegK.GetValue("Stop_Boolean", 0) <> 0
            HotKey.StopModifiers_String = RegK.GetValue("StopModifiers_String", "")
            HotKey.StopKey_String = RegK.GetValue("StopKey_String", "")
            RegK.Close()
        End If
        RegSystemWideHotKeySpeak()
        RegSystemWideHotKeyStop()
    End Sub

    Public Sub SaveSystemWideHotKeyStop()
        On Error Resume Next
        Dim RegK As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\GalteZo\MainControlsSet")
        RegK.SetValue("Stop_Boolean", CInt(HotKey.Stop_Boolean And 1))
        RegK.SetValue("StopModifiers_String", HotKey.StopModifiers_String & "")
        RegK.SetValue("StopKey_String", HotKey.StopKey_String & "")
        RegK.Close()
    End Sub

    Public Sub SaveSystemWideHotKeySpeak()
        On Error Resume Next
        Dim RegK As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\GalteZo\MainControlsSet")
        RegK.SetValue("Speak_Boolean", CInt(HotKey.Speak_Boolean And 1))
        RegK.SetValue("SpeakModifiers_String", HotKey.SpeakModifiers_String & "")
        RegK.SetValue("SpeakKey_String", HotKey.SpeakKey_String & "")
        RegK.Close()
    End Sub

    ''' <summary>
    ''' Registers the stop hotkey for the main window under a global atom's id; switched off, the
    ''' atom is given back (the caller has already unregistered the old hotkey).
    ''' </summary>
    Public Sub RegSystemWideHotKeyStop()
        If HotKey.Stop_Boolean Then
            If HotKey.StopHotKeyID_Int32 = 0 Then HotKey.StopHotKeyID_Int32 = GlobalAddAtom(AppLatinName_Str & "StopHotKey") And &HFFFF
            HotKey.StopModifiers_UShort = GetModifiers(HotKey.StopModifiers_String)
            RegisterHotKey(Me.Handle.ToInt32, HotKey.StopHotKeyID_Int32, HotKey.StopModifiers_UShort, GetKeyCode(HotKey.StopKey_String))
        ElseIf HotKey.StopHotKeyID_Int32 <> 0 Then
            GlobalDeleteAtom(HotKey.StopHotKeyID_Int32)
            HotKey.StopHotKeyID_Int32 = 0
        End If
    End Sub

    Public Sub RegSystemWideHotKeySpeak()
        If HotKey.Speak_Boolean Then
            If HotKey.SpeakHotKeyID_Int32 = 0 Then HotKey.SpeakHotKeyID_Int32 = GlobalAddAtom(AppLatinName_Str & "SpeakHotKey") And &HFFFF
            HotKey.SpeakModifiers_UShort = GetModifiers(HotKey.SpeakModifiers_String)
            RegisterHotKey(Me.Handle.ToInt32, HotKey.SpeakHotKeyID_Int32, HotKey.SpeakModifiers_UShort, GetKeyCode(HotKey.SpeakKey_String))
        ElseIf HotKey.SpeakHotKeyID_Int32 <> 0 Then
            UnregisterHotKey(Me.Handle.ToInt32, HotKey.SpeakHotKeyID_Int32)
            GlobalDeleteAtom(HotKey.SpeakHotKeyID_Int32)
            HotKey.SpeakHotKeyID_Int32 = 0
        End If
    End Sub

    ''' <summary>
    ''' MOD_* flags of a modifiers text of the Options list, e.g. "Ctrl + Alt" gives MOD_Ctrl Or
    ''' MOD_Alt.
    ''' </summary>
    Private Function GetModifiers(ByVal Modifiers_String As String) As UInt16
        GetModifiers = 0
        If InStr(Modifiers_String, "Shift") > 0 Then GetModifiers = GetModifiers Or MOD_Shift
        If InStr(Modifiers_String, "Ctrl") > 0 Then GetModifiers = GetModifiers Or MOD_Ctrl
        If InStr(Modifiers_String, "Alt") > 0 Then GetModifiers = GetModifiers Or MOD_Alt
    End Function

End Class
