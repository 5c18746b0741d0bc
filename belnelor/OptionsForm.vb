' Shows and applies the user's options for the main window: colors, clipboard watching, two
' context-menu registry entries and a stop hot key. Load copies the current state from MainForm,
' MainControlsSet, the registry and HotKey into this form's controls. The color buttons change
' only three preview labels. Nothing reaches the main window until the save button copies the
' preview colors and checkbox states out, writes or deletes the registry entries and then calls
' DefineStopCheck. isPauseAds_Boolean is True while the form is open, and most remaining handlers
' handle hover and focus highlighting or draw access-key underlines.
Option Explicit On
Option Strict Off
Imports Microsoft.Win32
Public Class OptionsForm
    ''' <summary>
    ''' The dialog is seeded with the preview's current color, so Cancel changes nothing. OK paints
    ''' the background of all three preview labels, so each text-color preview is seen against the
    ''' chosen background.
    ''' </summary>
    Private Sub ChangeBackColor()
        ColorDialog1.Color = LabelBackColorTest.BackColor
        If ColorDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            LabelBackColorTest.BackColor = ColorDialog1.Color
            LabelMiddleTextColorTest.BackColor = ColorDialog1.Color
            LabelBottomTextColorTest.BackColor = ColorDialog1.Color
        End If
    End Sub
    ''' <summary>
    ''' Only the middle preview's text color changes here. The main window is untouched until the
    ''' save button copies this ForeColor to LabelDeclare.
    ''' </summary>
    Private Sub ChangeMiddleTextColor()
        ColorDialog1.Color = LabelMiddleTextColorTest.ForeColor
        If ColorDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            LabelMiddleTextColorTest.ForeColor = ColorDialog1.Color
        End If
    End Sub
    ''' <summary>
    ''' One preview label stands for five labels of the main window. On save, its color goes to
    ''' LabelVolume, LabelTimes, LabelRate, LabelTextBoxLength and LabelElapsedTime.
    ''' </summary>
    Private Sub ChangeBottomTextColor()
        ColorDialog1.Color = LabelBottomTextColorTest.ForeColor
        If ColorDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            LabelBottomTextColorTest.ForeColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        ' The flag is cleared before Close, and FormClosing clears it again, so closing with this
        ' button or any other way leaves the same state.
        isPauseAds_Boolean = False
        Me.Close()
    End Sub
    Private Sub ButtonClose_Paint(ByVal sender As Object _
         , ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonClose.Paint
        ' With the flag set, a black horizontal line of the default pen width is drawn from PaintX
        ' to PaintX + 11 at PaintY, and the pen is disposed at once because each Paint creates a
        ' new one. The other Paint handlers follow this pattern with their own coordinates and
        ' lengths of 9, 11 or 12.
        If isToDrawAccessKeyUnderline_Boolean Then
            Dim myPen As Pen
            myPen = New Pen(Color.Black)
            e.Graphics.DrawLine(myPen, OptionsForm_ButtonClose_PaintX, OptionsForm_ButtonClose_PaintY, OptionsForm_ButtonClose_PaintX + 11, OptionsForm_ButtonClose_PaintY)
            myPen.Dispose()
        End If
    End Sub

    Private Sub OptionsForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This handler covers every path that closes the form, including those that bypass
        ' ButtonClose, so the True set in Load does not outlive the form.
        isPauseAds_Boolean = False
    End Sub

    Private Sub OptionsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Captions and tooltips are set first, before the controls are filled with the current
        ' settings.
        Call Language()
        ' The flag stays True from here until one of the two closing paths sets it back to False.
        isPauseAds_Boolean = True
        ' The previews copy the live colors and texts of the main window, so each color button
        ' starts from what is shown now.
        LabelBackColorTest.BackColor = MainForm.BackColor
        LabelMiddleTextColorTest.BackColor = MainForm.BackColor
        LabelBottomTextColorTest.BackColor = MainForm.BackColor
        LabelMiddleTextColorTest.ForeColor = MainForm.LabelDeclare.ForeColor
        LabelBottomTextColorTest.ForeColor = MainForm.LabelVolume.ForeColor
        LabelMiddleTextColorTest.Text = MainForm.LabelDeclare.Text
        ' The bottom preview joins three label texts with two spaces. For example, texts "A", "B"
        ' and "C" give "A  B  C".
        LabelBottomTextColorTest.Text = MainForm.LabelVolume.Text & "  " & MainForm.LabelTimes.Text & "  " & MainForm.LabelRate.Text
        ' The box starts checked and any one differing color clears it. For example, a main back
        ' color other than Silver unchecks it even when the text box is still White on Black. The
        ' label colors that saving the defaults also sets are not compared.
        CheckBoxDefaultColor.Checked = True
        If MainForm.TextBox1.ForeColor <> Color.White Then CheckBoxDefaultColor.Checked = False
        If MainForm.TextBox1.BackColor <> Color.Black Then CheckBoxDefaultColor.Checked = False
        If MainForm.BackColor <> Color.Silver Then CheckBoxDefaultColor.Checked = False

        ' The checkbox mirrors the shared flag, and the save button writes it back the same way.
        If MainControlsSet.Watchclipboard_Boolean = True Then
            CheckBoxMonitorClipboard.Checked = True
        Else
            CheckBoxMonitorClipboard.Checked = False
        End If

        Dim regkey As RegistryKey
        ' OpenSubKey returns Nothing when the key is absent, so the checkbox shows whether the
        ' menu extension key exists. The key is closed only when it was actually opened.
        regkey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Internet Explorer\MenuExt\" & ClassInstallSet32_Reg_RightClickMenu_Stop_Str)
        If regkey Is Nothing Then
            CheckBoxIERightMenuStopSpeak.Checked = False
        Else
            CheckBoxIERightMenuStopSpeak.Checked = True
            regkey.Close()
        End If

        ' This is the same presence test for the shell menu verb that the save button writes under
        ' the * key, which applies to every file type.
        regkey = Registry.ClassesRoot.OpenSubKey("*\shell\GalteZoStop")
        If regkey Is Nothing Then
            CheckBoxExploreRightMenuStopSpeak.Checked = False
        Else
            CheckBoxExploreRightMenuStopSpeak.Checked = True
            regkey.Close()
        End If

        ' The hot key lists are rebuilt on each load and then set from the values stored in
        ' HotKey.
        Call ComboBoxsAddItems()
    End Sub

    Private Sub ButtonSaveOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSaveOptions.Click
        ' A failing statement is skipped and the next one runs. A registry write or delete that
        ' raises an error therefore does not stop the rest, and DefineStopCheck is still reached.
        ' DeleteSubKey raises an error on a key that is not there, for example.
        On Error Resume Next

        ' With the default box checked, the preview colors are ignored and fixed colors are set,
        ' including those of TextBox1. The custom branch sets only the main back color and the
        ' label colors and leaves TextBox1 as it is.
        If CheckBoxDefaultColor.Checked = True Then
            MainForm.TextBox1.ForeColor = Color.White
            MainForm.TextBox1.BackColor = Color.Black
            MainForm.BackColor = Color.Silver
            MainForm.LabelDeclare.ForeColor = Color.DimGray
            MainForm.LabelVolume.ForeColor = Color.Black
            MainForm.LabelTimes.ForeColor = Color.Black
            MainForm.LabelRate.ForeColor = Color.Black
            MainForm.LabelTextBoxLength.ForeColor = Color.Black
            MainForm.LabelElapsedTime.ForeColor = Color.Black
        Else
            MainForm.BackColor = LabelBackColorTest.BackColor
            MainForm.LabelDeclare.ForeColor = LabelMiddleTextColorTest.ForeColor
            MainForm.LabelVolume.ForeColor = LabelBottomTextColorTest.ForeColor
            MainForm.LabelTimes.ForeColor = LabelBottomTextColorTest.ForeColor
            MainForm.LabelRate.ForeColor = LabelBottomTextColorTest.ForeColor
            MainForm.LabelTextBoxLength.ForeColor = LabelBottomTextColorTest.ForeColor
            MainForm.LabelElapsedTime.ForeColor = LabelBottomTextColorTest.ForeColor
        End If

        If CheckBoxMonitorClipboard.Checked = True Then
            MainControlsSet.Watchclipboard_Boolean = True
        Else
            MainControlsSet.Watchclipboard_Boolean = False
        End If

        If CheckBoxIERightMenuStopSpeak.Checked = True Then
            Dim regkey As RegistryKey
            ' CreateSubKey opens the key or creates it if missing, so saving twice just rewrites
            ' the default value. That value holds the path of IEStop.htm in the program's folder.
            regkey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Internet Explorer\MenuExt\" & ClassInstallSet32_Reg_RightClickMenu_Stop_Str)
            regkey.SetValue("", MyApp.MainAppPath_String & "\" & "IEStop.htm")
            regkey.Close()
        Else
            ' The delete runs every time the box is unchecked, whether or not the key exists.
            Registry.CurrentUser.DeleteSubKey("Software\Microsoft\Internet Explorer\MenuExt\" & ClassInstallSet32_Reg_RightClickMenu_Stop_Str)
        End If

        If CheckBoxExploreRightMenuStopSpeak.Checked = True Then
            Dim regkey As RegistryKey
            ' The verb key's default value is the menu caption, the same string that names the
            ' menu extension key above.
            regkey = Registry.ClassesRoot.CreateSubKey("*\shell\GalteZoStop")
            regkey.SetValue("", ClassInstallSet32_Reg_RightClickMenu_Stop_Str)
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("*\shell\GalteZoStop\command")
            ' The executable path, quoted as it may hold spaces, is followed by one fixed argument.
            ' The program's start-up code must recognise this exact string.
            regkey.SetValue("", """" & MyApp.MainExeFile_String & """" & " " & "215C16F7337A4F609D5B36E09D06A915_03")
            regkey.Close()
        Else
            ' The command subkey must go first, because DeleteSubKey refuses to remove a key that
            ' still has subkeys.
            Registry.ClassesRoot.DeleteSubKey("*\shell\GalteZoStop\command")
            Registry.ClassesRoot.DeleteSubKey("*\shell\GalteZoStop")
        End If

        ' Hot keys are handled last, after the colors and registry entries.
        Call DefineStopCheck()
    End Sub
    Private Sub ButtonSaveOptions_Paint(ByVal sender As Object _
         , ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonSaveOptions.Paint
        If isToDrawAccessKeyUnderline_Boolean Then
            Dim myPen As Pen
            myPen = New Pen(Color.Black)
            e.Graphics.DrawLine(myPen, OptionsForm_ButtonSaveOptions_PaintX, OptionsForm_ButtonSaveOptions_PaintY, OptionsForm_ButtonSaveOptions_PaintX + 9, OptionsForm_ButtonSaveOptions_PaintY)
            myPen.Dispose()
        End If
    End Sub

    Private Sub CheckBoxDefaultColor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxDefaultColor.GotFocus
        ' Focus highlighting works like this: checkboxes turn Gainsboro on focus, buttons turn
        ' White, and both go Transparent on LostFocus.
        CheckBoxDefaultColor.BackColor = Color.Gainsboro
    End Sub

    Private Sub CheckBoxMonitorClipboard_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxMonitorClipboard.GotFocus
        CheckBoxMonitorClipboard.BackColor = Color.Gainsboro
    End Sub

    Private Sub CheckBoxIERightMenuStopSpeak_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxIERightMenuStopSpeak.GotFocus
        CheckBoxIERightMenuStopSpeak.BackColor = Color.Gainsboro
    End Sub

    Private Sub CheckBoxExploreRightMenuStopSpeak_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxExploreRightMenuStopSpeak.GotFocus
        CheckBoxExploreRightMenuStopSpeak.BackColor = Color.Gainsboro
    End Sub

    Private Sub ButtonSaveOptions_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSaveOptions.MouseEnter
        ' Hovering moves keyboard focus to the control, which fires its GotFocus highlight. Every
        ' button and checkbox below uses the same pattern.
        ButtonSaveOptions.Focus()
    End Sub

    Private Sub ButtonClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClose.MouseEnter
        ButtonClose.Focus()
    End Sub
    Private Sub CheckBoxDefaultColor_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxDefaultColor.MouseEnter
        CheckBoxDefaultColor.Focus()
    End Sub
    Private Sub CheckBoxDefaultColor_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxDefaultColor.MouseLeave
        ' The LostFocus handler is called directly to drop the highlight, but focus stays on the
        ' checkbox. A later real LostFocus only sets Transparent again.
        CheckBoxDefaultColor_LostFocus(sender, e)
    End Sub

    Private Sub CheckBoxDefaultColor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxDefaultColor.LostFocus
        CheckBoxDefaultColor.BackColor = Color.Transparent
    End Sub

    Private Sub CheckBoxMonitorClipboard_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxMonitorClipboard.LostFocus
        CheckBoxMonitorClipboard.BackColor = Color.Transparent
    End Sub

    Private Sub CheckBoxMonitorClipboard_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxMonitorClipboard.MouseEnter
        CheckBoxMonitorClipboard.Focus()
    End Sub
    Private Sub CheckBoxMonitorClipboard_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxMonitorClipboard.MouseLeave
        CheckBoxMonitorClipboard_LostFocus(sender, e)
    End Sub
    Private Sub CheckBoxIERightMenuStopSpeak_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxIERightMenuStopSpeak.LostFocus
        CheckBoxIERightMenuStopSpeak.BackColor = Color.Transparent
    End Sub
    Private Sub CheckBoxIERightMenuStopSpeak_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxIERightMenuStopSpeak.MouseEnter
        CheckBoxIERightMenuStopSpeak.Focus()
    End Sub
    Private Sub CheckBoxIERightMenuStopSpeak_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxIERightMenuStopSpeak.MouseLeave
        CheckBoxIERightMenuStopSpeak_LostFocus(sender, e)
    End Sub
    Private Sub CheckBoxExploreRightMenuStopSpeak_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxExploreRightMenuStopSpeak.LostFocus
        CheckBoxExploreRightMenuStopSpeak.BackColor = Color.Transparent
    End Sub
    Private Sub CheckBoxExploreRightMenuStopSpeak_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxExploreRightMenuStopSpeak.MouseEnter
        CheckBoxExploreRightMenuStopSpeak.Focus()
    End Sub
    Private Sub CheckBoxExploreRightMenuStopSpeak_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxExploreRightMenuStopSpeak.MouseLeave
        CheckBoxExploreRightMenuStopSpeak_LostFocus(sender, e)
    End Sub

    Private Sub ButtonMainBackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMainBackColor.Click
        Call ChangeBackColor()
    End Sub
    Private Sub ButtonMiddleTextColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMiddleTextColor.Click
        Call ChangeMiddleTextColor()
    End Sub
    Private Sub ButtonBottomTextColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBottomTextColor.Click
        Call ChangeBottomTextColor()
    End Sub

    Private Sub ButtonMainBackColor_Paint(ByVal sender As Object _
         , ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonMainBackColor.Paint
        If isToDrawAccessKeyUnderline_Boolean Then
            Dim myPen As Pen
            myPen = New Pen(Color.Black)
            e.Graphics.DrawLine(myPen, OptionsForm_ButtonMainBackColor_PaintX, OptionsForm_ButtonMainBackColor_PaintY, OptionsForm_ButtonMainBackColor_PaintX + 11, OptionsForm_ButtonMainBackColor_PaintY)
            myPen.Dispose()
        End If
    End Sub
    Private Sub ButtonMiddleTextColor_Paint(ByVal sender As Object _
         , ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonMiddleTextColor.Paint
        If isToDrawAccessKeyUnderline_Boolean Then
            Dim myPen As Pen
            myPen = New Pen(Color.Black)
            e.Graphics.DrawLine(myPen, OptionsForm_ButtonMiddleTextColor_PaintX, OptionsForm_ButtonMiddleTextColor_PaintY, OptionsForm_ButtonMiddleTextColor_PaintX + 12, OptionsForm_ButtonMiddleTextColor_PaintY)
            myPen.Dispose()
        End If
    End Sub

    Private Sub ButtonBottomTextColor_Paint(ByVal sender As Object _
         , ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonBottomTextColor.Paint
        If isToDrawAccessKeyUnderline_Boolean Then
            Dim myPen As Pen
            myPen = New Pen(Color.Black)
            e.Graphics.DrawLine(myPen, OptionsForm_ButtonBottomTextColor_PaintX, OptionsForm_ButtonBottomTextColor_PaintY, OptionsForm_ButtonBottomTextColor_PaintX + 9, OptionsForm_ButtonBottomTextColor_PaintY)
            myPen.Dispose()
        End If
    End Sub

    Private Sub ButtonMainBackColor_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMainBackColor.MouseEnter
        ButtonMainBackColor.Focus()
    End Sub
    Private Sub ButtonMainBackColor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMainBackColor.GotFocus
        ' Buttons use White as their focus color, where checkboxes use Gainsboro.
        ButtonMainBackColor.BackColor = Color.White
    End Sub
    Private Sub ButtonMainBackColor_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMainBackColor.MouseLeave
        ' The MouseLeave handlers of the three color buttons call their LostFocus handlers in the
        ' same way, so the highlight follows the mouse while focus stays where it was.
        ButtonMainBackColor_LostFocus(sender, e)
    End Sub
    Private Sub ButtonMainBackColor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMainBackColor.LostFocus
        ButtonMainBackColor.BackColor = Color.Transparent
    End Sub
    Private Sub ButtonMiddleTextColor_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMiddleTextColor.MouseEnter
        ButtonMiddleTextColor.Focus()
    End Sub
    Private Sub ButtonMiddleTextColor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMiddleTextColor.GotFocus
        ButtonMiddleTextColor.BackColor = Color.White
    End Sub
    Private Sub ButtonMiddleTextColor_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMiddleTextColor.MouseLeave
        ButtonMiddleTextColor_LostFocus(sender, e)
    End Sub
    Private Sub ButtonMiddleTextColor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMiddleTextColor.LostFocus
        ButtonMiddleTextColor.BackColor = Color.Transparent
    End Sub
    Private Sub ButtonBottomTextColor_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBottomTextColor.MouseEnter
        ButtonBottomTextColor.Focus()
    End Sub
    Private Sub ButtonBottomTextColor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBottomTextColor.GotFocus
        ButtonBottomTextColor.BackColor = Color.White
    End Sub
    Private Sub ButtonBottomTextColor_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBottomTextColor.MouseLeave
        ButtonBottomTextColor_LostFocus(sender, e)
    End Sub
    Private Sub ButtonBottomTextColor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBottomTextColor.LostFocus
        ButtonBottomTextColor.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Load calls this at each opening of the same (default) form, so the lists start empty.
    ''' </summary>
    Private Sub ComboBoxsAddItems()
        ComboBoxStopModifiers.Items.Clear()
        ComboBoxStopKey.Items.Clear()
        ' There are six modifier combinations, written with " + " between names.
        ComboBoxStopModifiers.Items.Add("Shift")
        ComboBoxStopModifiers.Items.Add("Ctrl")
        ComboBoxStopModifiers.Items.Add("Alt")
        ComboBoxStopModifiers.Items.Add("Shift + Ctrl")
        ComboBoxStopModifiers.Items.Add("Shift + Alt")
        ComboBoxStopModifiers.Items.Add("Ctrl + Alt")

        ' There are 48 key choices: ten digits, F1 to F12 and the letters A to Z.
        ComboBoxStopKey.Items.Add("0")
        ComboBoxStopKey.Items.Add("1")
        ComboBoxStopKey.Items.Add("2")
        ComboBoxStopKey.Items.Add("3")
        ComboBoxStopKey.Items.Add("4")
        ComboBoxStopKey.Items.Add("5")
        ComboBoxStopKey.Items.Add("6")
        ComboBoxStopKey.Items.Add("7")
        ComboBoxStopKey.Items.Add("8")
        ComboBoxStopKey.Items.Add("9")
        ComboBoxStopKey.Items.Add("F1")
        ComboBoxStopKey.Items.Add("F2")
        ComboBoxStopKey.Items.Add("F3")
        ComboBoxStopKey.Items.Add("F4")
        ComboBoxStopKey.Items.Add("F5")
        ComboBoxStopKey.Items.Add("F6")
        ComboBoxStopKey.Items.Add("F7")
        ComboBoxStopKey.Items.Add("F8")
        ComboBoxStopKey.Items.Add("F9")
        ComboBoxStopKey.Items.Add("F10")
        ComboBoxStopKey.Items.Add("F11")
        ComboBoxStopKey.Items.Add("F12")
        ComboBoxStopKey.Items.Add("A")
        ComboBoxStopKey.Items.Add("B")
        ComboBoxStopKey.Items.Add("C")
        ComboBoxStopKey.Items.Add("D")
        ComboBoxStopKey.Items.Add("E")
        ComboBoxStopKey.Items.Add("F")
        ComboBoxStopKey.Items.Add("G")
        ComboBoxStopKey.Items.Add("H")
        ComboBoxStopKey.Items.Add("I")
        ComboBoxStopKey.Items.Add("J")
        ComboBoxStopKey.Items.Add("K")
        ComboBoxStopKey.Items.Add("L")
        ComboBoxStopKey.Items.Add("M")
        ComboBoxStopKey.Items.Add("N")
        ComboBoxStopKey.Items.Add("O")
        ComboBoxStopKey.Items.Add("P")
        ComboBoxStopKey.Items.Add("Q")
        ComboBoxStopKey.Items.Add("R")
        ComboBoxStopKey.Items.Add("S")
        ComboBoxStopKey.Items.Add("T")
        ComboBoxStopKey.Items.Add("U")
        ComboBoxStopKey.Items.Add("V")
        ComboBoxStopKey.Items.Add("W")
        ComboBoxStopKey.Items.Add("X")
        ComboBoxStopKey.Items.Add("Y")
        ComboBoxStopKey.Items.Add("Z")

        ' These defaults are shown while no stop hot key is defined. The Else branch below
        ' replaces them with the stored strings.
        ComboBoxStopModifiers.Text = "Ctrl + Alt"
        ComboBoxStopKey.Text = "S"

        If HotKey.Stop_Boolean = False Then
            ' Setting Checked raises CheckedChanged only when the value changes, so only then do
            ' the combo boxes' Enabled states follow. Otherwise they keep the state they already
            ' had.
            CheckBoxStop.Checked = False
        Else
            CheckBoxStop.Checked = True
            ComboBoxStopModifiers.Text = HotKey.StopModifiers_String
            ComboBoxStopKey.Text = HotKey.StopKey_String
        End If
    End Sub
    Private Sub CheckBoxStop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxStop.CheckedChanged
        ' Unchecking only disables the combo boxes and keeps their text. The stored strings are
        ' cleared by DefineStopCheck on save.
        If CheckBoxStop.Checked = True Then
            ComboBoxStopModifiers.Enabled = True
            ComboBoxStopKey.Enabled = True
        Else
            ComboBoxStopModifiers.Enabled = False
            ComboBoxStopKey.Enabled = False
        End If
    End Sub

    Private Sub DefineStopCheck()
        ' Both branches release the registered stop hot key, but only when Stop_Boolean says one
        ' is set. This must happen before Stop_Boolean is overwritten, because the test reads its
        ' old value.
        If CheckBoxStop.Checked Then
            If HotKey.Stop_Boolean Then
                UnregisterHotKey(MainForm.Handle.ToInt32, HotKey.StopHotKeyID_Int32)
            End If
            HotKey.Stop_Boolean = True
            ' The combo texts are stored as shown, for example "Ctrl + Alt" and "S" when the
            ' defaults were left unchanged.
            HotKey.StopModifiers_String = ComboBoxStopModifiers.Text
            HotKey.StopKey_String = ComboBoxStopKey.Text
        Else
            If HotKey.Stop_Boolean Then
                UnregisterHotKey(MainForm.Handle.ToInt32, HotKey.StopHotKeyID_Int32)
            End If
            HotKey.Stop_Boolean = False
            ' Clearing both strings keeps them consistent with Stop_Boolean being False.
            HotKey.StopModifiers_String = ""
            HotKey.StopKey_String = ""
        End If

        ' Each hot key is saved and then registered, the stop key first. The speak key's save and
        ' register calls also run on every save, even though this form edits only the stop key.
        MainForm.SaveSystemWideHotKeyStop()
        MainForm.RegSystemWideHotKeyStop()

        MainForm.SaveSystemWideHotKeySpeak()
        MainForm.RegSystemWideHotKeySpeak()
    End Sub

    Private Sub Language()
        ' Every caption and tooltip comes from the OptionsForm_..._Str variables. CheckBoxStop and
        ' LabelStopKey get text but no tooltip, and LabelUserDefine gets text only.
        Text = OptionsForm_Title_Str
        ButtonSaveOptions.Text = OptionsForm_ButtonSaveOptionsText_Str
        ToolTip1.SetToolTip(ButtonSaveOptions, OptionsForm_ButtonSaveOptionsTip_Str)
        ButtonClose.Text = OptionsForm_ButtonCloseText_Str
        ToolTip1.SetToolTip(ButtonClose, OptionsForm_ButtonCloseTip_Str)
        CheckBoxDefaultColor.Text = OptionsForm_CheckBoxDefaultColorText_Str
        ToolTip1.SetToolTip(CheckBoxDefaultColor, OptionsForm_CheckBoxDefaultColorTip_Str)
        LabelUserDefine.Text = OptionsForm_LabelUserDefineText_Str
        ButtonMainBackColor.Text = OptionsForm_ButtonMainBackColorText_Str
        ToolTip1.SetToolTip(ButtonMainBackColor, OptionsForm_ButtonMainBackColorTip_Str)
        ButtonMiddleTextColor.Text = OptionsForm_ButtonMiddleTextColorText_Str
        ToolTip1.SetToolTip(ButtonMiddleTextColor, OptionsForm_ButtonMiddleTextColorTip_Str)
        ButtonBottomTextColor.Text = OptionsForm_ButtonBottomTextColorText_Str
        ToolTip1.SetToolTip(ButtonBottomTextColor, OptionsForm_ButtonBottomTextColorTip_Str)
        CheckBoxMonitorClipboard.Text = OptionsForm_CheckBoxMonitorClipboardText_Str
        ToolTip1.SetToolTip(CheckBoxMonitorClipboard, OptionsForm_CheckBoxMonitorClipboardTip_Str)
        CheckBoxIERightMenuStopSpeak.Text = OptionsForm_CheckBoxIERightMenuStopGalteZo_Str
        ToolTip1.SetToolTip(CheckBoxIERightMenuStopSpeak, OptionsForm_CheckBoxIERightMenuStopSpeakTip_Str)
        CheckBoxExploreRightMenuStopSpeak.Text = OptionsForm_CheckBoxExploreRightMenuStopGalteZo_Str
        ToolTip1.SetToolTip(CheckBoxExploreRightMenuStopSpeak, OptionsForm_CheckBoxExploreRightMenuStopSpeakTip_Str)
        CheckBoxStop.Text = OptionsForm_CheckBoxStop_Text_Str
        LabelStopKey.Text = OptionsForm_LabelStopKey_Text_Str
    End Sub
End Class
