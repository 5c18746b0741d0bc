''' <summary>
''' Pop-up menu form placed at the mouse pointer. Each button opens another form or runs a main-form
''' handler, then closes the menu. Buttons highlight on hover by taking focus, and when
''' isToDrawAccessKeyUnderline_Boolean is True each one draws its own access-key underline.
''' </summary>
Public Class MenuForm

    ''' <summary>
    ''' Win32 system-command value for restoring a window. Load sends it with WM_SYSCOMMAND to the
    ''' menu's own handle. This returns the window to its normal state right after it has been
    ''' pushed to the foreground.
    ''' </summary>
    Private Const SC_RESTORE As Long = &HF120&

    ''' <summary>
    ''' Highlight colour pair that every GotFocus handler applies to its button. Load is the only
    ''' place that assigns it (blue background), so the hover scheme is changed there.
    ''' </summary>
    Private BackColorIn_Color As Color
    ''' <summary>
    ''' Text colour that goes with BackColorIn_Color for the focused button. Load sets it to white.
    ''' </summary>
    Private ForeColorIn_Color As Color
    ''' <summary>
    ''' Resting colour pair that every LostFocus handler applies. Every MouseLeave handler also
    ''' applies it by calling the matching LostFocus handler. Load sets it to a white background.
    ''' </summary>
    Private BackColorOut_Color As Color
    ''' <summary>
    ''' Resting text colour, black, which pairs with BackColorOut_Color.
    ''' </summary>
    Private ForeColorOut_Color As Color


    ''' <summary>
    ''' Fills each button's caption and tooltip from the module-level string values, places the form
    ''' next to the pointer, sets the colour fields, and then forces the window to the front. The
    ''' SayTime and Speak buttons copy MainForm's state only at this moment, so they are not
    ''' refreshed if MainForm changes while the menu stays open.
    ''' </summary>
    Private Sub MenuForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any statement that throws is skipped and the next one runs. A missing string or a
        ' failing MainForm lookup therefore still lets positioning, colours and the foreground
        ' calls happen.
        On Error Resume Next
        ButtonForum.Text = MenuForm_ButtonForumText_Str
        ToolTip1.SetToolTip(ButtonForum, MenuForm_ButtonForumTip_Str)

        ButtonDownLoadTTS.Text = MenuForm_ButtonDownLoadTTSText_Str
        ToolTip1.SetToolTip(ButtonDownLoadTTS, MenuForm_ButtonDownLoadTTSTip_Str)

        ButtonOptions.Text = MenuForm_ButtonOptionsText_Str
        ToolTip1.SetToolTip(ButtonOptions, MenuForm_ButtonOptionsTip_Str)

        ' The caption chosen here is a rule that two other handlers depend on. ButtonSayTime_Click
        ' and ButtonSayTime_Paint compare the caption to MenuForm_ButtonSayTimeText_Str to decide
        ' between setting an alarm and stopping one, and which underline to draw.
        If MainForm.ButtonStopAlarmClock.Visible = False Then
            ButtonSayTime.Text = MenuForm_ButtonSayTimeText_Str
            ToolTip1.SetToolTip(ButtonSayTime, MenuForm_ButtonSayTimeTip_Str)
        Else
            ButtonSayTime.Text = MenuForm_ButtonSayTimeStopText_Str
            ToolTip1.SetToolTip(ButtonSayTime, MenuForm_ButtonSayTimeStopTip_Str)
        End If

        ButtonAbout.Text = MenuForm_ButtonAboutText_Str
        ToolTip1.SetToolTip(ButtonAbout, MenuForm_ButtonAboutTip_Str)

        ButtonSlideRead.Text = MenuForm_ButtonSlideReadText_Str
        ToolTip1.SetToolTip(ButtonSlideRead, MenuForm_ButtonSlideReadTip_Str)

        ButtonWav2Mp3.Text = MenuForm_ButtonWav2Mp3Text_Str
        ToolTip1.SetToolTip(ButtonWav2Mp3, MenuForm_ButtonWav2Mp3Tip_Str)

        ButtonTextFiles2SoundFiles.Text = MenuForm_ButtonTextFiles2SoundFilesText_Str
        ToolTip1.SetToolTip(ButtonTextFiles2SoundFiles, MenuForm_ButtonTextFiles2SoundFilesTip_Str)

        ButtonSpeakFileList.Text = MenuForm_ButtonSpeakFileListText_Str
        ToolTip1.SetToolTip(ButtonSpeakFileList, MenuForm_ButtonSpeakFileListTip_Str)

        ButtonOpen.Text = MenuForm_ButtonOpenText_Str
        ToolTip1.SetToolTip(ButtonOpen, MenuForm_ButtonOpenTip_Str)

        ButtonHelp.Text = MenuForm_ButtonHelpText_Str
        ToolTip1.SetToolTip(ButtonHelp, MenuForm_ButtonHelpTip_Str)

        ' Mirrors MainForm's speak button instead of using a fixed string. The menu therefore
        ' shows whatever state MainForm's caption and tooltip hold when the menu loads.
        ButtonSpeak.Text = MainForm.ButtonSpeak.Text
        ToolTip1.SetToolTip(ButtonSpeak, MainForm.ToolTip1.GetToolTip(MainForm.ButtonSpeak))

        ButtonStop.Text = MenuForm_ButtonStopText_Str
        ToolTip1.SetToolTip(ButtonStop, MenuForm_ButtonStopTip_Str)

        ButtonExit.Text = MenuForm_ButtonExitText_Str
        ToolTip1.SetToolTip(ButtonExit, MenuForm_ButtonExitTip_Str)

        ButtonClose.Text = MenuForm_ButtonCloseText_Str
        ToolTip1.SetToolTip(ButtonClose, MenuForm_ButtonCloseTip_Str)

        ' A value of 0 puts the menu's right edge at the pointer, and any other value puts its
        ' left edge there. For example, with the pointer at X 800 and a form 200 wide, Left
        ' becomes 600 for 0 and 800 otherwise.
        If OpenMenuMousePosition_UShort = 0 Then
            Me.Left = MousePosition.X - Me.Width
        Else
            Me.Left = MousePosition.X
        End If
        ' The bottom edge always sits at the pointer. With the pointer at Y 600 and a form 400
        ' high, Top is 200, so the menu opens upward from the click point.
        Me.Top = MousePosition.Y - Me.Height

        ' The colour fields are filled after the buttons are set up. A GotFocus that fired earlier
        ' than this would read still-empty Color values.
        BackColorIn_Color = Color.Blue
        ForeColorIn_Color = Color.White

        BackColorOut_Color = Color.White
        ForeColorOut_Color = Color.Black

        ' First raises the menu above other windows, then sends the restore command to the same
        ' handle. This way the pop-up appears at the position computed above and in front of the
        ' main form.
        SetForegroundWindow(Me.Handle)
        Call SendMessage(Me.Handle, WM_SYSCOMMAND, SC_RESTORE, 0)
    End Sub

    ''' <summary>
    ''' Win32 user32 import that asks the system to make the given window the foreground window. It
    ''' returns whether that succeeded, and Load ignores the result.
    ''' </summary>
    Private Declare Function SetForegroundWindow Lib "user32.dll" (ByVal hwnd As IntPtr) As Boolean

    ''' <summary>
    ''' Turns itself off on the first tick, so each time the timer is enabled it produces at most
    ''' one tick here. Nothing else happens on that tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
    End Sub




    ''' <summary>
    ''' Joins MyApp.AppURL_String with a fixed path and passes the result to Process.Start, which
    ''' hands a URL to the shell's default handler. The menu closes only after that call returns
    ''' without throwing.
    ''' </summary>
    Private Sub ButtonDownLoadTTS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDownLoadTTS.Click
        Process.Start(MyApp.AppURL_String + "/redirector/downloadfreetts.html")
        Me.Close()
    End Sub

    ''' <summary>
    ''' The current caption decides the action. The normal caption opens the alarm form. The stop
    ''' caption, which Load sets when MainForm's stop-alarm button is visible, runs MainForm's stop
    ''' handler instead.
    ''' </summary>
    Private Sub ButtonSayTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSayTime.Click
        If ButtonSayTime.Text = MenuForm_ButtonSayTimeText_Str Then
            FormSetAlarmClock.Show()
        Else
            ' Calls MainForm's handler directly, passing MainForm's own button as sender and empty
            ' EventArgs, so it behaves as if that button had been clicked.
            MainForm.ButtonStopAlarmClock_Click(MainForm.ButtonStopAlarmClock, New EventArgs)
        End If
        Me.Close()
    End Sub

    Private Sub ButtonSlideRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSlideRead.Click
        ' Show is non-modal and returns at once. Close therefore runs immediately, and the opened
        ' form lives on independently of the menu.
        SlideReadAloud.Show()
        Me.Close()
    End Sub

    Private Sub ButtonWav2Mp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonWav2Mp3.Click
        WavToMp3.Show()
        Me.Close()
    End Sub

    Private Sub ButtonTextFiles2SoundFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTextFiles2SoundFiles.Click
        FormBatchText2Sound.Show()
        Me.Close()
    End Sub

    Private Sub ButtonOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpen.Click
        ' Moves the menu above the top of the screen before calling MainForm's open handler. Close
        ' only runs after that handler returns, so this keeps the menu out of view for the whole
        ' time the handler is working.
        Me.Top = -300
        MainForm.ButtonOpen_Click(MainForm.ButtonOpen, New EventArgs)
        Me.Close()
    End Sub

    Private Sub ButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHelp.Click
        FormHelp.Show()
        Me.Close()
    End Sub

    Private Sub ButtonSpeak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeak.Click
        ' Forwards to MainForm's handler, whose caption this button copied in Load. Whether it
        ' speaks, pauses or resumes is decided by MainForm's own logic.
        MainForm.ButtonSpeak_Click(MainForm.ButtonSpeak, New EventArgs)
        Me.Close()
    End Sub


    Private Sub ButtonStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStop.Click
        ' Same forwarding pattern as Speak, using MainForm's stop button as sender.
        MainForm.ButtonStop_Click(MainForm.ButtonStop, New EventArgs)
        Me.Close()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        ' Asks MainForm to shut the application down, then closes the menu in case control returns
        ' here.
        MainForm.ExitThisApp()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Only dismisses the menu, with no other action.
    ''' </summary>
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' A click on the form's own background, outside every button, dismisses the menu.
    ''' MenuForm_MouseClick below does the same for the mouse-click event.
    ''' </summary>
    Private Sub MenuForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The hover highlight is driven by focus. MouseEnter gives the button focus, GotFocus applies
    ''' the In colours and LostFocus applies the Out colours. Moving focus with the keyboard (Tab or
    ''' arrows) highlights buttons the same way.
    ''' </summary>
    Private Sub ButtonDownLoadTTS_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDownLoadTTS.GotFocus
        ButtonDownLoadTTS.BackColor = BackColorIn_Color
        ButtonDownLoadTTS.ForeColor = ForeColorIn_Color
    End Sub

    Private Sub ButtonDownLoadTTS_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDownLoadTTS.LostFocus
        ButtonDownLoadTTS.BackColor = BackColorOut_Color
        ButtonDownLoadTTS.ForeColor = ForeColorOut_Color
    End Sub

    Private Sub ButtonDownLoadTTS_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDownLoadTTS.MouseEnter
        ButtonDownLoadTTS.Focus()
    End Sub

    ''' <summary>
    ''' Reuses the LostFocus handler to restore the resting colours when the pointer leaves, even
    ''' though focus stays on this button. Focus only moves when another button's MouseEnter takes
    ''' it.
    ''' </summary>
    Private Sub ButtonDownLoadTTS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDownLoadTTS.MouseLeave
        ButtonDownLoadTTS_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Same focus-driven highlight as the download button, applied to the alarm button.
    ''' </summary>
    Private Sub ButtonSayTime_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSayTime.GotFocus
        ButtonSayTime.BackColor = BackColorIn_Color
        ButtonSayTime.ForeColor = ForeColorIn_Color
    End Sub

    Private Sub ButtonSayTime_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSayTime.LostFocus
        ButtonSayTime.BackColor = BackColorOut_Color
        ButtonSayTime.ForeColor = ForeColorOut_Color
    End Sub

    ''' <summary>
    ''' Taking focus on hover is what triggers ButtonSayTime_GotFocus and its highlight.
    ''' </summary>
    Private Sub ButtonSayTime_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSayTime.MouseEnter
        ButtonSayTime.Focus()
    End Sub

    Private Sub ButtonSayTime_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSayTime.MouseLeave
        ButtonSayTime_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Highlight half of the focus pattern for the slide-reading button.
    ''' </summary>
    Private Sub ButtonSlideRead_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSlideRead.GotFocus
        ButtonSlideRead.BackColor = BackColorIn_Color
        ButtonSlideRead.ForeColor = ForeColorIn_Color
    End Sub

    Private Sub ButtonSlideRead_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSlideRead.LostFocus
        ButtonSlideRead.BackColor = BackColorOut_Color
        ButtonSlideRead.ForeColor = ForeColorOut_Color
    End Sub

    Private Sub ButtonSlideRead_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSlideRead.MouseEnter
        ButtonSlideRead.Focus()
    End Sub

    Private Sub ButtonSlideRead_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSlideRead.MouseLeave
        ButtonSlideRead_LostFocus(sender, e)
    End Sub
    ''' <summary>
    ''' Highlight half of the focus pattern for the WAV-to-MP3 button.
    ''' </summary>
    Private Sub ButtonWav2Mp3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonWav2Mp3.GotFocus
        ButtonWav2Mp3.BackColor = BackColorIn_Color
        ButtonWav2Mp3.ForeColor = ForeColorIn_Color
    End Sub

    Private Sub ButtonWav2Mp3_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonWav2Mp3.LostFocus
        ButtonWav2Mp3.BackColor = BackColorOut_Color
        ButtonWav2Mp3.ForeColor = ForeColorOut_Color
    End Sub

    Private Sub ButtonWav2Mp3_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonWav2Mp3.MouseEnter
        ButtonWav2Mp3.Focus()
    End Sub

    Private Sub ButtonWav2Mp3_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonWav2Mp3.MouseLeave
        ButtonWav2Mp3_LostFocus(sender, e)
    End Sub
    ''' <summary>
    ''' Highlight half of the focus pattern for the batch text-to-sound button.
    ''' </summary>
    Private Sub ButtonTextFiles2SoundFiles_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTextFiles2SoundFiles.GotFocus
        ButtonTextFiles2SoundFiles.BackColor = BackColorIn_Color
        ButtonTextFiles2SoundFiles.ForeColor = ForeColorIn_Color
    End Sub

    Private Sub ButtonTextFiles2SoundFiles_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTextFiles2SoundFiles.LostFocus
        ButtonTextFiles2SoundFiles.BackColor = BackColorOut_Color
        ButtonTextFiles2SoundFiles.ForeColor = ForeColorOut_Color
    End Sub

    Private Sub ButtonTextFiles2SoundFiles_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTextFiles2SoundFiles.MouseEnter
        ButtonTextFiles2SoundFiles.Focus()
    End Sub

    Private Sub ButtonTextFiles2SoundFiles_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTextFiles2SoundFiles.MouseLeave
        ButtonTextFiles2SoundFiles_LostFocus(sender, e)
    End Sub
    ''' <summary>
    ''' Highlight half of the focus pattern for the open button.
    ''' </summary>
    Private Sub ButtonOpen_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpen.GotFocus
        ButtonOpen.BackColor = BackColorIn_Color
        ButtonOpen.ForeColor = ForeColorIn_Color
    End Sub

    Private Sub ButtonOpen_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpen.LostFocus
        ButtonOpen.BackColor = BackColorOut_Color
        ButtonOpen.ForeColor = ForeColorOut_Color
    End Sub

    Private Sub ButtonOpen_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpen.MouseEnter
        ButtonOpen.Focus()
    End Sub

    Private Sub ButtonOpen_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpen.MouseLeave
        ButtonOpen_LostFocus(sender, e)
    End Sub
    ''' <summary>
    ''' Highlight half of the focus pattern for the help button.
    ''' </summary>
    Private Sub ButtonHelp_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHelp.GotFocus
        ButtonHelp.BackColor = BackColorIn_Color
        ButtonHelp.ForeColor = ForeColorIn_Color
    End Sub
    Private Sub ButtonHelp_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHelp.LostFocus
        ButtonHelp.BackColor = BackColorOut_Color
        ButtonHelp.ForeColor = ForeColorOut_Color
    End Sub
    Private Sub ButtonHelp_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHelp.MouseEnter
        ButtonHelp.Focus()
    End Sub
    Private Sub ButtonHelp_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHelp.MouseLeave
        ButtonHelp_LostFocus(sender, e)
    End Sub
    ''' <summary>
    ''' Highlight for the speak button. Its caption is copied from MainForm, but its colours follow
    ''' this form's fields like every other button.
    ''' </summary>
    Private Sub ButtonSpeak_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeak.GotFocus
        ButtonSpeak.BackColor = BackColorIn_Color
        ButtonSpeak.ForeColor = ForeColorIn_Color
    End Sub

    Private Sub ButtonSpeak_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeak.LostFocus
        ButtonSpeak.BackColor = BackColorOut_Color
        ButtonSpeak.ForeColor = ForeColorOut_Color
    End Sub

    Private Sub ButtonSpeak_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeak.MouseEnter
        ButtonSpeak.Focus()
    End Sub

    Private Sub ButtonSpeak_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeak.MouseLeave
        ButtonSpeak_LostFocus(sender, e)
    End Sub
    ''' <summary>
    ''' Highlight half of the focus pattern for the stop button.
    ''' </summary>
    Private Sub ButtonStop_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStop.GotFocus
        ButtonStop.BackColor = BackColorIn_Color
        ButtonStop.ForeColor = ForeColorIn_Color
    End Sub

    Private Sub ButtonStop_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStop.LostFocus
        ButtonStop.BackColor = BackColorOut_Color
        ButtonStop.ForeColor = ForeColorOut_Color
    End Sub

    Private Sub ButtonStop_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStop.MouseEnter
        ButtonStop.Focus()
    End Sub

    Private Sub ButtonStop_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStop.MouseLeave
        ButtonStop_LostFocus(sender, e)
    End Sub
    ''' <summary>
    ''' Highlight half of the focus pattern for the exit button.
    ''' </summary>
    Private Sub ButtonExit_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.GotFocus
        ButtonExit.BackColor = BackColorIn_Color
        ButtonExit.ForeColor = ForeColorIn_Color
    End Sub

    Private Sub ButtonExit_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.LostFocus
        ButtonExit.BackColor = BackColorOut_Color
        ButtonExit.ForeColor = ForeColorOut_Color
    End Sub

    Private Sub ButtonExit_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.MouseEnter
        ButtonExit.Focus()
    End Sub

    Private Sub ButtonExit_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.MouseLeave
        ButtonExit_LostFocus(sender, e)
    End Sub
    ''' <summary>
    ''' Highlight for the close button. This button also gets focus when the pointer enters the bare
    ''' form, through MenuForm_MouseEnter.
    ''' </summary>
    Private Sub ButtonClose_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.GotFocus
        ButtonClose.BackColor = BackColorIn_Color
        ButtonClose.ForeColor = ForeColorIn_Color
    End Sub

    Private Sub ButtonClose_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.LostFocus
        ButtonClose.BackColor = BackColorOut_Color
        ButtonClose.ForeColor = ForeColorOut_Color
    End Sub


    Private Sub ButtonClose_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.MouseEnter
        ButtonClose.Focus()
    End Sub

    Private Sub ButtonClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.MouseLeave
        ButtonClose_LostFocus(sender, e)
    End Sub
    Private Sub ButtonDownLoadTTS_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonDownLoadTTS.Paint
        If isToDrawAccessKeyUnderline_Boolean = True Then
            Dim pen As New Pen(Color.Black, 1)
            Call e.Graphics.DrawLine(pen, MenuForm_ButtonDownLoadTTS_PaintX, MenuForm_ButtonDownLoadTTS_PaintY, MenuForm_ButtonDownLoadTTS_PaintX + 8, MenuForm_ButtonDownLoadTTS_PaintY)
        End If
    End Sub

    ''' <summary>
    ''' Chooses its coordinate pair with the same caption test as ButtonSayTime_Click. The set-alarm
    ''' caption and the stop-alarm caption each have their own X and Y, and both lines are 8 pixels
    ''' long.
    ''' </summary>
    Private Sub ButtonSayTime_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonSayTime.Paint
        If isToDrawAccessKeyUnderline_Boolean = True Then
            Dim pen As New Pen(Color.Black, 1)
            If ButtonSayTime.Text = MenuForm_ButtonSayTimeText_Str Then
                Call e.Graphics.DrawLine(pen, MenuForm_ButtonSayTime_PaintX, MenuForm_ButtonSayTime_PaintY, MenuForm_ButtonSayTime_PaintX + 8, MenuForm_ButtonSayTime_PaintY)
            Else
                Call e.Graphics.DrawLine(pen, MenuForm_ButtonSayTimeStop_PaintX, MenuForm_ButtonSayTimeStop_PaintY, MenuForm_ButtonSayTimeStop_PaintX + 8, MenuForm_ButtonSayTimeStop_PaintY)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Underline for the slide-reading button, 8 pixels from its stored X at its stored Y.
    ''' </summary>
    Private Sub ButtonSlideRead_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonSlideRead.Paint
        If isToDrawAccessKeyUnderline_Boolean = True Then
            Dim pen As New Pen(Color.Black, 1)
            Call e.Graphics.DrawLine(pen, MenuForm_ButtonSlideRead_PaintX, MenuForm_ButtonSlideRead_PaintY, MenuForm_ButtonSlideRead_PaintX + 8, MenuForm_ButtonSlideRead_PaintY)
        End If

    End Sub

    ''' <summary>
    ''' Underline for the WAV-to-MP3 button. It is 13 pixels long, longer than most of the others.
    ''' </summary>
    Private Sub ButtonWav2Mp3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonWav2Mp3.Paint
        If isToDrawAccessKeyUnderline_Boolean = True Then
            Dim pen As New Pen(Color.Black, 1)
            Call e.Graphics.DrawLine(pen, MenuForm_ButtonWav2Mp3_PaintX, MenuForm_ButtonWav2Mp3_PaintY, MenuForm_ButtonWav2Mp3_PaintX + 13, MenuForm_ButtonWav2Mp3_PaintY)
        End If

    End Sub
    ''' <summary>
    ''' Underline for the batch text-to-sound button, 8 pixels long.
    ''' </summary>
    Private Sub ButtonTextFiles2SoundFiles_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonTextFiles2SoundFiles.Paint
        If isToDrawAccessKeyUnderline_Boolean = True Then
            Dim pen As New Pen(Color.Black, 1)
            Call e.Graphics.DrawLine(pen, MenuForm_ButtonTextFiles2SoundFiles_PaintX, MenuForm_ButtonTextFiles2SoundFiles_PaintY, MenuForm_ButtonTextFiles2SoundFiles_PaintX + 8, MenuForm_ButtonTextFiles2SoundFiles_PaintY)
        End If

    End Sub
    ''' <summary>
    ''' Underline for the open button, 10 pixels long.
    ''' </summary>
    Private Sub ButtonOpen_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonOpen.Paint
        If isToDrawAccessKeyUnderline_Boolean = True Then
            Dim pen As New Pen(Color.Black, 1)
            Call e.Graphics.DrawLine(pen, MenuForm_ButtonOpen_PaintX, MenuForm_ButtonOpen_PaintY, MenuForm_ButtonOpen_PaintX + 10, MenuForm_ButtonOpen_PaintY)
        End If

    End Sub

    ''' <summary>
    ''' Underline for the help button, 9 pixels long.
    ''' </summary>
    Private Sub ButtonHelp_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonHelp.Paint
        If isToDrawAccessKeyUnderline_Boolean = True Then
            Dim pen As New Pen(Color.Black, 1)
            Call e.Graphics.DrawLine(pen, MenuForm_ButtonHelp_PaintX, MenuForm_ButtonHelp_PaintY, MenuForm_ButtonHelp_PaintX + 9, MenuForm_ButtonHelp_PaintY)
        End If

    End Sub
    ''' <summary>
    ''' Reads MainForm.ButtonSpeak.Text at paint time rather than this button's copied caption. Each
    ''' of the three known captions has its own X, and all three share one Y. A caption matching
    ''' none of the three draws no underline at all.
    ''' </summary>
    Private Sub ButtonSpeak_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonSpeak.Paint
        If isToDrawAccessKeyUnderline_Boolean = True Then
            Dim pen As New Pen(Color.Black, 1)
            Select Case MainForm.ButtonSpeak.Text
                Case MainForm_ButtonSpeak_GalteZo_Str
                    Call e.Graphics.DrawLine(pen, MenuForm_ButtonSpeak_Speak_PaintX, MenuForm_ButtonSpeak_PaintY, MenuForm_ButtonSpeak_Speak_PaintX + 8, MenuForm_ButtonSpeak_PaintY)
                Case MainForm_ButtonSpeak_PauseText_Str
                    Call e.Graphics.DrawLine(pen, MenuForm_ButtonSpeak_Pause_PaintX, MenuForm_ButtonSpeak_PaintY, MenuForm_ButtonSpeak_Pause_PaintX + 8, MenuForm_ButtonSpeak_PaintY)
                Case MainForm_ButtonSpeak_ResumeText_Str
                    Call e.Graphics.DrawLine(pen, MenuForm_ButtonSpeak_Resume_PaintX, MenuForm_ButtonSpeak_PaintY, MenuForm_ButtonSpeak_Resume_PaintX + 8, MenuForm_ButtonSpeak_PaintY)
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Underline for the stop button, 7 pixels long.
    ''' </summary>
    Private Sub ButtonStop_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonStop.Paint
        If isToDrawAccessKeyUnderline_Boolean = True Then
            Dim pen As New Pen(Color.Black, 1)
            Call e.Graphics.DrawLine(pen, MenuForm_ButtonStop_PaintX, MenuForm_ButtonStop_PaintY, MenuForm_ButtonStop_PaintX + 7, MenuForm_ButtonStop_PaintY)
        End If

    End Sub
    ''' <summary>
    ''' Underline for the exit button, 7 pixels long.
    ''' </summary>
    Private Sub ButtonExit_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonExit.Paint
        If isToDrawAccessKeyUnderline_Boolean = True Then
            Dim pen As New Pen(Color.Black, 1)
            Call e.Graphics.DrawLine(pen, MenuForm_ButtonExit_PaintX, MenuForm_ButtonExit_PaintY, MenuForm_ButtonExit_PaintX + 7, MenuForm_ButtonExit_PaintY)
        End If

    End Sub
    ''' <summary>
    ''' Underline for the close button, 8 pixels long.
    ''' </summary>
    Private Sub ButtonClose_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonClose.Paint
        If isToDrawAccessKeyUnderline_Boolean = True Then
            Dim pen As New Pen(Color.Black, 1)
            Call e.Graphics.DrawLine(pen, MenuForm_ButtonClose_PaintX, MenuForm_ButtonClose_PaintY, MenuForm_ButtonClose_PaintX + 8, MenuForm_ButtonClose_PaintY)
        End If

    End Sub


    ''' <summary>
    ''' When the pointer enters the form's own area, ButtonClose receives focus and therefore the
    ''' highlight. This gives the menu a visible default choice whenever no other button is under
    ''' the pointer.
    ''' </summary>
    Private Sub MenuForm_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
        ButtonClose.Focus()
    End Sub

    ''' <summary>
    ''' Same pattern as the download button: a fixed path appended to MyApp.AppURL_String is opened
    ''' through the shell, and then the menu closes.
    ''' </summary>
    Private Sub ButtonForum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonForum.Click
        Process.Start(MyApp.AppURL_String + "/redirector/galtezomessageboard.html")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Underline for the forum button, 11 pixels long, using its own stored X and Y.
    ''' </summary>
    Private Sub ButtonForum_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonForum.Paint
        If isToDrawAccessKeyUnderline_Boolean = True Then
            Dim pen As New Pen(Color.Black, 1)
            Call e.Graphics.DrawLine(pen, MenuForm_ButtonForum_PaintX, MenuForm_ButtonForum_PaintY, MenuForm_ButtonForum_PaintX + 11, MenuForm_ButtonForum_PaintY)

        End If

    End Sub

    ''' <summary>
    ''' Focus on hover triggers ButtonForum_GotFocus and its highlight.
    ''' </summary>
    Private Sub ButtonForum_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonForum.MouseEnter
        ButtonForum.Focus()
    End Sub

    ''' <summary>
    ''' Restores resting colours through the LostFocus handler while focus stays put.
    ''' </summary>
    Private Sub ButtonForum_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonForum.MouseLeave
        ButtonForum_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Highlight half of the focus pattern for the forum button.
    ''' </summary>
    Private Sub ButtonForum_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonForum.GotFocus
        ButtonForum.BackColor = BackColorIn_Color
        ButtonForum.ForeColor = ForeColorIn_Color

    End Sub

    Private Sub ButtonForum_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonForum.LostFocus
        ButtonForum.BackColor = BackColorOut_Color
        ButtonForum.ForeColor = ForeColorOut_Color

    End Sub

    ''' <summary>
    ''' Highlight half of the focus pattern for the options button.
    ''' </summary>
    Private Sub ButtonOptions_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOptions.GotFocus
        ButtonOptions.BackColor = BackColorIn_Color
        ButtonOptions.ForeColor = ForeColorIn_Color

    End Sub


    ''' <summary>
    ''' Underline for the options button, 7 pixels long.
    ''' </summary>
    Private Sub ButtonOptions_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonOptions.Paint
        If isToDrawAccessKeyUnderline_Boolean = True Then
            Dim pen As New Pen(Color.Black, 1)
            Call e.Graphics.DrawLine(pen, MenuForm_ButtonOptions_PaintX, MenuForm_ButtonOptions_PaintY, MenuForm_ButtonOptions_PaintX + 7, MenuForm_ButtonOptions_PaintY)
        End If

    End Sub

    ''' <summary>
    ''' Hovering gives the options button focus, which triggers the highlight.
    ''' </summary>
    Private Sub ButtonOptions_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOptions.MouseEnter
        ButtonOptions.Focus()
    End Sub

    Private Sub ButtonOptions_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOptions.MouseLeave
        ButtonOptions_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Resting colours for the options button, also reached from its MouseLeave handler.
    ''' </summary>
    Private Sub ButtonOptions_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOptions.LostFocus
        ButtonOptions.BackColor = BackColorOut_Color
        ButtonOptions.ForeColor = ForeColorOut_Color

    End Sub

    Private Sub ButtonOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOptions.Click
        ' Opens the options form non-modally, then closes the menu right away.
        OptionsForm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes the menu on a mouse click on the form background, alongside MenuForm_Click.
    ''' </summary>
    Private Sub MenuForm_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the about form non-modally, then closes the menu.
    ''' </summary>
    Private Sub ButtonAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAbout.Click
        AboutForm.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Highlight half of the focus pattern for the about button.
    ''' </summary>
    Private Sub ButtonAbout_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAbout.GotFocus
        ButtonAbout.BackColor = BackColorIn_Color
        ButtonAbout.ForeColor = ForeColorIn_Color
    End Sub

    Private Sub ButtonAbout_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAbout.LostFocus
        ButtonAbout.BackColor = BackColorOut_Color
        ButtonAbout.ForeColor = ForeColorOut_Color
    End Sub

    Private Sub ButtonAbout_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAbout.MouseEnter
        ButtonAbout.Focus()
    End Sub

    Private Sub ButtonAbout_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAbout.MouseLeave
        ButtonAbout_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Underline for the about button, 10 pixels long.
    ''' </summary>
    Private Sub ButtonAbout_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonAbout.Paint
        If isToDrawAccessKeyUnderline_Boolean = True Then
            Dim pen As New Pen(Color.Black, 1)
            Call e.Graphics.DrawLine(pen, MenuForm_ButtonAbout_PaintX, MenuForm_ButtonAbout_PaintY, MenuForm_ButtonAbout_PaintX + 10, MenuForm_ButtonAbout_PaintY)
        End If

    End Sub

    ''' <summary>
    ''' Opens the speak-files-list form non-modally, then closes the menu.
    ''' </summary>
    Private Sub ButtonSpeakFileList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeakFileList.Click
        FormSpeakFilesList.Show()
        Me.Close()
    End Sub

    Private Sub ButtonSpeakFileList_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeakFileList.MouseEnter
        ButtonSpeakFileList.Focus()
    End Sub

    ''' <summary>
    ''' Highlight half of the focus pattern for the speak-files-list button.
    ''' </summary>
    Private Sub ButtonSpeakFileList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeakFileList.GotFocus
        ButtonSpeakFileList.BackColor = BackColorIn_Color
        ButtonSpeakFileList.ForeColor = ForeColorIn_Color

    End Sub

    Private Sub ButtonSpeakFileList_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeakFileList.MouseLeave
        ButtonSpeakFileList_LostFocus(sender, e)
    End Sub

    Private Sub ButtonSpeakFileList_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeakFileList.LostFocus
        ButtonSpeakFileList.BackColor = BackColorOut_Color
        ButtonSpeakFileList.ForeColor = ForeColorOut_Color
    End Sub

    ''' <summary>
    ''' Underline for the speak-files-list button, 8 pixels long, drawn only while
    ''' isToDrawAccessKeyUnderline_Boolean is True.
    ''' </summary>
    Private Sub ButtonSpeakFileList_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonSpeakFileList.Paint
        If isToDrawAccessKeyUnderline_Boolean = True Then
            Dim pen As New Pen(Color.Black, 1)
            Call e.Graphics.DrawLine(pen, MenuForm_ButtonSpeakFileList_PaintX, MenuForm_ButtonSpeakFileList_PaintY, MenuForm_ButtonSpeakFileList_PaintX + 8, MenuForm_ButtonSpeakFileList_PaintY)
        End If

    End Sub


End Class
