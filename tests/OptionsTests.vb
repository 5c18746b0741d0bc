Imports belnelor

' Options, the speak and stop hotkeys and the clipboard watch.
Public Class OptionsTests

    ''' <summary>
    ''' The program's Options window (its default instance).
    ''' </summary>
    Private Shared ReadOnly Property Options As OptionsForm
        Get
            ' The shared default instance: its combo lists and checkboxes keep their state between
            ' openings and between tests.
            Return MainFormTests.Forms.OptionsForm
        End Get
    End Property

    ''' <summary>
    ''' Hands a message to the main window's WndProc, as Windows would deliver it.
    ''' </summary>
    Private Shared Sub SendToMainForm(ByVal Form As MainForm, ByVal Msg_Integer As Integer, ByVal WParam_IntPtr As IntPtr, ByVal LParam_IntPtr As IntPtr)
        ' WndProc is protected, so it is called through reflection. It runs synchronously, so the
        ' assertions right after see its effect.
        Dim Message_Message As Message = Message.Create(Form.Handle, Msg_Integer, WParam_IntPtr, LParam_IntPtr)
        GetType(MainForm).GetMethod("WndProc", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).Invoke(Form, New Object() {Message_Message})
    End Sub

    ''' <summary>
    ''' Opens Options from the menu, sets its controls and presses Save once the dialog shows.
    ''' </summary>
    Private Shared Sub SaveOptions(ByVal Form As MainForm, ByVal Choose As Action)
        ' The menu click blocks while Options is open. This timer fires inside that dialog's
        ' message loop, every 50 ms, until the window is visible. It then sets the controls, saves
        ' and closes, which lets the click return.
        Dim Wait_Timer As New Timer With {.Interval = 50}
        AddHandler Wait_Timer.Tick, Sub()
                                        If Not Options.Visible Then Exit Sub
                                        Wait_Timer.Stop()
                                        Choose()
                                        Options.ButtonSaveOptions.PerformClick()
                                        Options.Close()
                                    End Sub
        Wait_Timer.Start()
        Form.MainForm_MenuStrip1_Settings_Options.PerformClick()
        ' The timer is disposed only after the dialog has closed and the click has returned.
        Wait_Timer.Dispose()
    End Sub

    <Fact>
    Public Sub StopHotKeyIsSavedLoadedAndRegistered()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        SaveOptions(Form, Sub()
                              Options.CheckBoxStop.Checked = True
                              Options.ComboBoxStopModifiers.Text = "Ctrl + Alt"
                              Options.ComboBoxStopKey.Text = "S"
                          End Sub)
        Dim Key_RegistryKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\GalteZo\MainControlsSet")
        ' Booleans are stored as the numbers 1 and 0.
        Assert.Equal(1, Key_RegistryKey.GetValue("Stop_Boolean"))
        Assert.Equal("Ctrl + Alt", Key_RegistryKey.GetValue("StopModifiers_String"))
        Assert.Equal("S", Key_RegistryKey.GetValue("StopKey_String"))
        ' As at the next start: the settings give the hotkey back and it is registered again.
        HotKey = New SystemWideHotKeys
        Form.LoadSystemWideHotKeys()
        Assert.True(HotKey.Stop_Boolean)
        ' The modifiers text "Ctrl + Alt" becomes the combined flags.
        Assert.Equal(MOD_Ctrl Or MOD_Alt, CInt(HotKey.StopModifiers_UShort))
        ' 83 is the virtual-key code of S, the same as the character code of "S".
        Assert.Equal(83, Form.GetKeyCode(HotKey.StopKey_String))
        ' The registered id lies in 0xC000..0xFFFF, the range global atoms take.
        Assert.InRange(HotKey.StopHotKeyID_Int32, &HC000, &HFFFF)
        ' Switched off, the hotkey is kept as unset and its id is given back.
        SaveOptions(Form, Sub() Options.CheckBoxStop.Checked = False)
        Assert.Equal(0, Registry.CurrentUser.OpenSubKey("Software\GalteZo\MainControlsSet").GetValue("Stop_Boolean"))
        ' Unticking frees the id and resets it to 0.
        Assert.Equal(0, HotKey.StopHotKeyID_Int32)
    End Sub

    <Fact>
    Public Sub HotKeyMessagesSpeakAndStop()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        MainFormTests.NewSoundFolder()
        HotKey.Speak_Boolean = True
        HotKey.SpeakModifiers_String = "Shift + Ctrl"
        HotKey.SpeakKey_String = "R"
        ' The speak and stop hotkeys are set directly and registered, without opening Options.
        Form.RegSystemWideHotKeySpeak()
        HotKey.Stop_Boolean = True
        HotKey.StopModifiers_String = "Ctrl + Alt"
        HotKey.StopKey_String = "S"
        Form.RegSystemWideHotKeyStop()
        Form.NumericUpDownSpeakTimes.Value = 1
        Form.TextBox1.Text = "This is a rather long sentence that takes a few seconds to read aloud for the test."
        Form.TextBox1.Select(0, 0)
        ' WM_HOTKEY carries the hotkey id in wParam; the speak id starts reading, state 1.
        SendToMainForm(Form, WM_HOTKEY, New IntPtr(HotKey.SpeakHotKeyID_Int32), IntPtr.Zero)
        Assert.Equal(1, Form.SpeakState_UInt16)
        ' Another id is not this program's hotkey.
        SendToMainForm(Form, WM_HOTKEY, New IntPtr(HotKey.StopHotKeyID_Int32 + 7), IntPtr.Zero)
        Assert.Equal(1, Form.SpeakState_UInt16)
        ' The stop id ends the reading, so both the state and the caption return to idle.
        SendToMainForm(Form, WM_HOTKEY, New IntPtr(HotKey.StopHotKeyID_Int32), IntPtr.Zero)
        Assert.Equal(0, Form.SpeakState_UInt16)
        Assert.Equal("(&R)Read aloud", Form.ButtonSpeak.Text)
    End Sub

    <Fact>
    Public Sub WatchedClipboardIsReadAloudAndTheChainKept()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        Dim Folder_String As String = MainFormTests.NewSoundFolder()
        Form.NumericUpDownSpeakTimes.Value = 1
        ' The watch is forced off first, so the menu click below turns it on.
        MainControlsSet.Watchclipboard_Boolean = False
        Form.MainForm_MenuStrip1_Settings_MonitorClipboard.PerformClick()
        Assert.True(MainControlsSet.Watchclipboard_Boolean)
        Assert.True(Form.ToolStripMenuItem_Clipboard.Checked)
        Clipboard.SetText("Copied words to read.")
        ' The copy reaches the form as a window message, handled while pumping; waits up to 10
        ' seconds for the text to arrive.
        MainFormTests.Pump(Function() Form.TextBox1.Text = "Copied words to read.", 10)
        Assert.Equal("Copied words to read.", Form.TextBox1.Text)
        MainFormTests.Pump(Function() Form.SpeakState_UInt16 = 0, 60)
        ' One copy gives one reading and one file.
        Assert.Single(Directory.GetFiles(Folder_String, "*.wav"))

        ' The next viewer leaving: the one after it becomes the next; another leaving changes nothing.
        NextClipBoardViewerHWnd_IntPtr = New IntPtr(&H1234)
        ' WM_CHANGECBCHAIN gives the leaving window in wParam and the one after it in lParam. Here
        ' wParam matches the stored next viewer.
        SendToMainForm(Form, WM_CHANGECBCHAIN, New IntPtr(&H1234), New IntPtr(&H5678))
        Assert.Equal(New IntPtr(&H5678), NextClipBoardViewerHWnd_IntPtr)
        ' The leaving window is not the stored one, so the stored next viewer is unchanged.
        SendToMainForm(Form, WM_CHANGECBCHAIN, New IntPtr(&H9999), New IntPtr(&H4321))
        Assert.Equal(New IntPtr(&H5678), NextClipBoardViewerHWnd_IntPtr)

        ' Watch off (context menu): the window leaves the chain and a copy is not read.
        Form.ToolStripMenuItem_Clipboard.PerformClick()
        Assert.False(Form.MainForm_MenuStrip1_Settings_MonitorClipboard.Checked)
        ' Leaving the chain also clears the stored next viewer.
        Assert.Equal(IntPtr.Zero, NextClipBoardViewerHWnd_IntPtr)
        Clipboard.SetText("Not these words.")
        ' WM_DRAWCLIPBOARD is sent by hand, so its handler runs even though the window is no
        ' longer in the chain.
        SendToMainForm(Form, WM_DRAWCLIPBOARD, IntPtr.Zero, IntPtr.Zero)
        Assert.Equal("Copied words to read.", Form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub OptionsSaveColoursAndStopEntries()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        ' The install key the first start wrote, again, in case another test took it away.
        CInstallSet32.AppInfo_RegWrite()
        ' The IE stop entry as ClassInstallSet32 writes it: Options shows it ticked and keeps one entry.
        Dim IEKey_String As String = "Software\Microsoft\Internet Explorer\MenuExt\" & ClassInstallSet32_Reg_RightClickMenu_Stop_Str
        ' The key is created empty before Options opens, so the dialog finds the entry when it
        ' loads.
        Registry.CurrentUser.CreateSubKey(IEKey_String).Close()
        Dim IETicked_Boolean As Boolean
        SaveOptions(Form, Sub()
                              ' Read before any change, so this is the tick the dialog showed when
                              ' it opened.
                              IETicked_Boolean = Options.CheckBoxIERightMenuStopSpeak.Checked
                              ' The default colour is turned off, so that the chosen colour is the
                              ' one saved.
                              Options.CheckBoxDefaultColor.Checked = False
                              Options.LabelBackColorTest.BackColor = System.Drawing.Color.Teal
                              Options.CheckBoxIERightMenuStopSpeak.Checked = True
                              Options.CheckBoxExploreRightMenuStopSpeak.Checked = True
                          End Sub)
        ' Saving applies the colour to the form at once, as well as to the shared setting.
        Assert.Equal(System.Drawing.Color.Teal.ToArgb, Form.BackColor.ToArgb)
        Assert.Equal(System.Drawing.Color.Teal.ToArgb, MainControlsSet.BackColor_Color.ToArgb)
        Assert.True(IETicked_Boolean)
        Assert.Equal(MyApp.MainAppPath_String & "\IEStop.htm", Registry.CurrentUser.OpenSubKey(IEKey_String).GetValue(""))
        ' No second IE entry under the Options form's own name: the stop entry stays a single key.
        Assert.Null(Registry.CurrentUser.OpenSubKey("Software\Microsoft\Internet Explorer\MenuExt\" & OptionsForm_IEMenuExtStopSpeakCommand_Str))
        ' The Explorer entry sits under "*", for every file type. Its command is the quoted
        ' program path followed by a fixed argument.
        Assert.Equal(ClassInstallSet32_Reg_RightClickMenu_Stop_Str, Registry.ClassesRoot.OpenSubKey("*\shell\GalteZoStop").GetValue(""))
        Assert.Equal("""" & MyApp.MainExeFile_String & """ 215C16F7337A4F609D5B36E09D06A915_03", Registry.ClassesRoot.OpenSubKey("*\shell\GalteZoStop\command").GetValue(""))
        SaveOptions(Form, Sub()
                              Options.CheckBoxIERightMenuStopSpeak.Checked = False
                              Options.CheckBoxExploreRightMenuStopSpeak.Checked = False
                          End Sub)
        ' Unticking removes both keys, not just their values.
        Assert.Null(Registry.CurrentUser.OpenSubKey(IEKey_String))
        Assert.Null(Registry.ClassesRoot.OpenSubKey("*\shell\GalteZoStop"))
        ' A later start (its install call) leaves the entries as Options set them.
        CInstallSet32.AppInfo_RegWrite()
        Assert.Null(Registry.CurrentUser.OpenSubKey(IEKey_String))
        Assert.Null(Registry.ClassesRoot.OpenSubKey("*\shell\GalteZoStop"))
    End Sub

    <Fact>
    Public Sub DefaultColourTickFollowsTheColoursOfTheLastStart()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        Dim Ticked_Boolean As Boolean
        For Each Default_Boolean As Boolean In New Boolean() {True, False}
            SaveOptions(Form, Sub()
                                  ' Round True saves the default colour with Teal set on the
                                  ' label; round False saves Teal itself.
                                  Options.CheckBoxDefaultColor.Checked = Default_Boolean
                                  Options.LabelBackColorTest.BackColor = System.Drawing.Color.Teal
                              End Sub)
            ' Saved as at Exit and read back as at the next start.
            For Each Name_String As String In New String() {"SaveMainControlsSet", "LoadMainControlsSet"}
                ' Save runs first so that Load reads back what was just saved; both methods are
                ' non-public, hence the reflection.
                GetType(MainForm).GetMethod(Name_String, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Form, Nothing)
            Next
            ' Opened only to read the tick; this Save changes no setting.
            SaveOptions(Form, Sub() Ticked_Boolean = Options.CheckBoxDefaultColor.Checked)
            Assert.Equal(Default_Boolean, Ticked_Boolean)
        Next
        ' After the last round, with the default colour off, Teal stays on the form.
        Assert.Equal(System.Drawing.Color.Teal.ToArgb, Form.BackColor.ToArgb)
    End Sub

    <Fact>
    Public Sub OptionsOpenedAgainListEachKeyOnce()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        ' Options is opened twice in a row.
        SaveOptions(Form, Sub() Options.CheckBoxStop.Checked = False)
        SaveOptions(Form, Sub() Options.CheckBoxStop.Checked = False)
        ' After two openings, the lists still hold 6 modifier items and 48 keys rather than
        ' growing with each opening.
        Assert.Equal(6, Options.ComboBoxStopModifiers.Items.Count)
        Assert.Equal(48, Options.ComboBoxStopKey.Items.Count)
    End Sub

    <Fact>
    Public Sub TextFileFromTheIEEntryIsReadAloudAndDeleted()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        Dim Folder_String As String = MainFormTests.NewSoundFolder()
        Form.NumericUpDownSpeakTimes.Value = 1
        ' The value as the install writes it (the machine part of Mono's registry is shared).
        Registry.LocalMachine.CreateSubKey("SOFTWARE\GalteZo").SetValue("TextFileToSpeak", "C:\galtezo.tmp")
        ' The full path is the one the program will look for.
        Dim TextFile_String As String = Path.GetFullPath("C:\galtezo.tmp")
        Directory.CreateDirectory(Path.GetDirectoryName(TextFile_String))
        File.WriteAllText(TextFile_String, "Words from the browser.")
        ' Waits up to 10 seconds for the program to read and then delete the file.
        MainFormTests.Pump(Function() Not File.Exists(TextFile_String), 10)
        Assert.False(File.Exists(TextFile_String))
        Assert.Equal("Words from the browser.", Form.TextBox1.Text)
        ' The file's words are read once, giving one file in the sound folder.
        MainFormTests.Pump(Function() Form.SpeakState_UInt16 = 0, 60)
        Assert.Single(Directory.GetFiles(Folder_String, "*.wav"))
    End Sub
End Class
