''' <summary>
''' A small popup form of command buttons, placed beside the mouse pointer, that either forwards a
''' click to the matching handler on MainForm or opens another form, then closes itself. Load first
''' copies captions and tooltips from MainForm through Language, then sets the form's left and top
''' edges from the pointer position, widens the form to fit the three widest buttons and brings it
''' to the foreground. Every button shares one highlight scheme: MouseEnter gives it focus, GotFocus
''' paints it with the In colors, and LostFocus or MouseLeave paints it back with the Out colors, so
''' hovering and keyboard focus look the same. When MustToUpdate_Boolean is True, every command
''' button except Exit and Close is disabled. Clicking the form's own background closes it.
''' </summary>
Public Class FormTrayMenu

    ''' <summary>
    ''' Called in Load with the form's handle to bring the menu to the foreground so it gets the
    ''' user's input as soon as it appears.
    ''' </summary>
    Private Declare Function SetForegroundWindow Lib "user32.dll" _
   (ByVal hwnd As IntPtr) As Boolean

    ''' <summary>
    ''' Win32 SC_RESTORE command, sent to this form with WM_SYSCOMMAND in Load.
    ''' </summary>
    Private Const SC_RESTORE As Long = &HF120&

    ''' <summary>
    ''' The highlight colors used by every GotFocus handler. They keep their default empty Color
    ''' until Load assigns them.
    ''' </summary>
    Private BackColorIn_Color As Color
    Private ForeColorIn_Color As Color
    ''' <summary>
    ''' The normal colors that every LostFocus handler, and through it every MouseLeave handler,
    ''' puts back on a button.
    ''' </summary>
    Private BackColorOut_Color As Color
    Private ForeColorOut_Color As Color

    ''' <summary>
    ''' Builds, places and sizes the menu each time the form loads. With On Error Resume Next, any
    ''' failing statement is skipped silently and the remaining steps still run, so a partly set-up
    ''' menu can still appear.
    ''' </summary>
    Private Sub FormTrayMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        ' These three buttons start with an empty caption and a width of 100 before Language
        ' writes their captions. Their Right edges decide the form width further down.
        ButtonDownLoadTTS.Text = ""
        ButtonDownLoadTTS.Width = 100

        ButtonSpeakFilesList.Text = ""
        ButtonSpeakFilesList.Width = 100

        ButtonTextFiles2SoundFiles.Text = ""
        ButtonTextFiles2SoundFiles.Width = 100

        ' Captions and tooltips come from MainForm's controls, so MainForm must already exist with
        ' its texts set when this form loads.
        Call Language()

        ' A value of 0 opens the menu to the left of the pointer, with the form's right edge at
        ' the pointer; any other value puts the left edge at the pointer. The bottom edge always
        ' sits at the pointer's Y. For example, with the pointer at (800, 600) and a 200 by 300
        ' form, value 0 gives Left 600 and Top 300.
        If OpenMenuMousePosition_UShort = 0 Then
            Me.Left = System.Windows.Forms.Control.MousePosition.X - Me.Width
        Else
            Me.Left = System.Windows.Forms.Control.MousePosition.X
        End If
        Me.Top = System.Windows.Forms.Control.MousePosition.Y - Me.Height

        ' Blue on white marks the hovered or focused button; black on white is the normal look.
        BackColorIn_Color = Color.Blue ' to set this background color
        ForeColorIn_Color = Color.White ' to set this text color
        BackColorOut_Color = Color.White ' to return  to the form's background color
        ForeColorOut_Color = Color.Black

        ' The form is brought to the foreground and then sent a restore command, so it shows in
        ' its normal state and takes input.
        SetForegroundWindow(Me.Handle)
        SendMessage(Me.Handle, WM_SYSCOMMAND, SC_RESTORE, 0)

        ' While an update is pending, only Exit and Close stay usable. The early Exit Sub also
        ' skips the width fit below, so the form keeps its designer width and the position set
        ' above.
        If MustToUpdate_Boolean = True Then
            ButtonSelectVoice.Enabled = False
            ButtonDownLoadTTS.Enabled = False
            ButtonSayTime.Enabled = False
            ButtonTextFiles2SoundFiles.Enabled = False
            ButtonSpeakFilesList.Enabled = False
            ButtonOpen.Enabled = False
            ButtonHelp.Enabled = False
            ButtonSpeak.Enabled = False
            ButtonStop.Enabled = False
            Exit Sub
        Else

            ' Sets the form width to the largest Right edge of the three buttons. For example,
            ' with DownLoadTTS.Right 180, TextFiles2SoundFiles.Right 220 and SpeakFilesList.Right
            ' 200, the first test fails, 220 > 200 holds, and the width becomes 220.
            If ButtonDownLoadTTS.Right >= ButtonTextFiles2SoundFiles.Right Then
                If ButtonDownLoadTTS.Right > ButtonSpeakFilesList.Right Then
                    Me.Width = ButtonDownLoadTTS.Right
                Else
                    Me.Width = ButtonSpeakFilesList.Right
                End If
            Else
                If ButtonTextFiles2SoundFiles.Right > ButtonSpeakFilesList.Right Then
                    Me.Width = ButtonTextFiles2SoundFiles.Right
                Else
                    Me.Width = ButtonSpeakFilesList.Right
                End If
            End If
            ' Opened to the left, the right edge stays at the pointer with the new width.
            If OpenMenuMousePosition_UShort = 0 Then Me.Left = System.Windows.Forms.Control.MousePosition.X - Me.Width
        End If
    End Sub

    ''' <summary>
    ''' Each tick turns the timer off again, so once enabled it fires at most once.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens a page under MyApp.AppURL_String with the system's default handler for that address,
    ''' then closes the menu.
    ''' </summary>
    Private Sub ButtonDownLoadTTS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDownLoadTTS.Click
        System.Diagnostics.Process.Start(MyApp.AppURL_String & "/redirector/downloadfreetts.html")
        Me.Close()
    End Sub

    Private Sub ButtonSayTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSayTime.Click
        ' As in Language: while the alarm's stop button is hidden the alarm form opens, otherwise
        ' MainForm's stop-alarm handler runs.
        If MainForm.ButtonStopAlarmClock.Visible = False Then
            FormSetAlarmClock.Show()
        Else
            MainForm.ButtonStopAlarmClock_Click(MainForm.ButtonStopAlarmClock, New System.EventArgs)
        End If
        ' The menu closes after either branch.
        Me.Close()
    End Sub

    Private Sub ButtonTextFiles2SoundFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTextFiles2SoundFiles.Click
        FormBatchText2Sound.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Unlike Speak and Stop, this closes the menu before calling MainForm's handler, so the menu
    ''' is already gone while that handler runs.
    ''' </summary>
    Private Sub ButtonOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpen.Click
        Me.Close()
        MainForm.ButtonOpen_Click(MainForm.ButtonOpen, New System.EventArgs)
    End Sub

    Private Sub ButtonHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHelp.Click
        FormHelp.Show()
        Me.Close()
    End Sub

    Private Sub ButtonSpeak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeak.Click
        ' MainForm's own button is passed as sender, so the handler gets the same sender it would
        ' get from a real click on MainForm.
        MainForm.ButtonSpeak_Click(MainForm.ButtonSpeak, New System.EventArgs)
        Me.Close()
    End Sub

    Private Sub ButtonStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStop.Click
        MainForm.ButtonStop_Click(MainForm.ButtonStop, New System.EventArgs)
        Me.Close()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        ' MainForm.ExitThisApp runs first; the menu's own Close follows afterwards.
        MainForm.ExitThisApp()
        Me.Close()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A click on the form background, outside any button, closes the menu. MouseClick at the end
    ''' of the class does the same for the same click.
    ''' </summary>
    Private Sub FormTrayMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' All nine buttons repeat this GotFocus, LostFocus, MouseEnter and MouseLeave set, each
    ''' writing only its own colors. A button added to the menu needs all four handlers to highlight
    ''' the same way.
    ''' </summary>
    Private Sub ButtonDownLoadTTS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDownLoadTTS.GotFocus
        ButtonDownLoadTTS.BackColor = BackColorIn_Color ' to set this background color
        ButtonDownLoadTTS.ForeColor = ForeColorIn_Color ' to set this text color
    End Sub

    Private Sub ButtonDownLoadTTS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDownLoadTTS.LostFocus
        ButtonDownLoadTTS.BackColor = BackColorOut_Color  ' to return  to the form's background color
        ButtonDownLoadTTS.ForeColor = ForeColorOut_Color
    End Sub

    ''' <summary>
    ''' Hovering gives the button focus, so the highlight comes from GotFocus and tracks keyboard
    ''' navigation too.
    ''' </summary>
    Private Sub ButtonDownLoadTTS_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDownLoadTTS.MouseEnter
        ButtonDownLoadTTS.Focus()
    End Sub

    ''' <summary>
    ''' On MouseLeave the LostFocus handler is called directly to clear the highlight, even though
    ''' the button still has focus. A button can therefore keep focus while showing its normal
    ''' colors.
    ''' </summary>
    Private Sub ButtonDownLoadTTS_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonDownLoadTTS.MouseLeave
        Call ButtonDownLoadTTS_LostFocus(sender, e)
    End Sub

    Private Sub ButtonSayTime_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSayTime.GotFocus
        ButtonSayTime.BackColor = BackColorIn_Color  ' to set this background color
        ButtonSayTime.ForeColor = ForeColorIn_Color ' to set this text color
    End Sub

    Private Sub ButtonSayTime_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSayTime.LostFocus
        ButtonSayTime.BackColor = BackColorOut_Color  ' to return  to the form's background color
        ButtonSayTime.ForeColor = ForeColorOut_Color
    End Sub

    Private Sub ButtonSayTime_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSayTime.MouseEnter
        ButtonSayTime.Focus()
    End Sub

    Private Sub ButtonSayTime_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSayTime.MouseLeave
        Call ButtonSayTime_LostFocus(sender, e)
    End Sub

    Private Sub ButtonTextFiles2SoundFiles_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonTextFiles2SoundFiles.GotFocus
        ButtonTextFiles2SoundFiles.BackColor = BackColorIn_Color  ' to set this background color
        ButtonTextFiles2SoundFiles.ForeColor = ForeColorIn_Color ' to set this text color
    End Sub

    Private Sub ButtonTextFiles2SoundFiles_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonTextFiles2SoundFiles.LostFocus
        ButtonTextFiles2SoundFiles.BackColor = BackColorOut_Color  ' to return  to the form's background color
        ButtonTextFiles2SoundFiles.ForeColor = ForeColorOut_Color
    End Sub

    Private Sub ButtonTextFiles2SoundFiles_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonTextFiles2SoundFiles.MouseEnter
        ButtonTextFiles2SoundFiles.Focus()
    End Sub

    Private Sub ButtonTextFiles2SoundFiles_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonTextFiles2SoundFiles.MouseLeave
        Call ButtonTextFiles2SoundFiles_LostFocus(sender, e)
    End Sub

    Private Sub ButtonOpen_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOpen.GotFocus
        ButtonOpen.BackColor = BackColorIn_Color  ' to set this background color
        ButtonOpen.ForeColor = ForeColorIn_Color ' to set this text color
    End Sub

    Private Sub ButtonOpen_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOpen.LostFocus
        ButtonOpen.BackColor = BackColorOut_Color  ' to return  to the form's background color
        ButtonOpen.ForeColor = ForeColorOut_Color
    End Sub

    Private Sub ButtonOpen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOpen.MouseEnter
        ButtonOpen.Focus()
    End Sub

    Private Sub ButtonOpen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOpen.MouseLeave
        Call ButtonOpen_LostFocus(sender, e)
    End Sub

    Private Sub ButtonHelp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonHelp.GotFocus
        ButtonHelp.BackColor = BackColorIn_Color  ' to set this background color
        ButtonHelp.ForeColor = ForeColorIn_Color ' to set this text color
    End Sub

    Private Sub ButtonHelp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonHelp.LostFocus
        ButtonHelp.BackColor = BackColorOut_Color   ' to return  to the form's background color
        ButtonHelp.ForeColor = ForeColorOut_Color
    End Sub

    Private Sub ButtonHelp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonHelp.MouseEnter
        ButtonHelp.Focus()
    End Sub

    Private Sub ButtonHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonHelp.MouseLeave
        Call ButtonHelp_LostFocus(sender, e)
    End Sub

    Private Sub ButtonSpeak_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSpeak.GotFocus
        ButtonSpeak.BackColor = BackColorIn_Color  ' to set this background color
        ButtonSpeak.ForeColor = ForeColorIn_Color ' to set this text color
    End Sub

    Private Sub ButtonSpeak_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSpeak.LostFocus
        ButtonSpeak.BackColor = BackColorOut_Color  ' to return  to the form's background color
        ButtonSpeak.ForeColor = ForeColorOut_Color
    End Sub

    Private Sub ButtonSpeak_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSpeak.MouseEnter
        ButtonSpeak.Focus()
    End Sub

    Private Sub ButtonSpeak_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSpeak.MouseLeave
        Call ButtonSpeak_LostFocus(sender, e)
    End Sub

    Private Sub ButtonStop_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonStop.GotFocus
        ButtonStop.BackColor = BackColorIn_Color  ' to set this background color
        ButtonStop.ForeColor = ForeColorIn_Color ' to set this text color
    End Sub

    Private Sub ButtonStop_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonStop.LostFocus
        ButtonStop.BackColor = BackColorOut_Color  ' to return  to the form's background color
        ButtonStop.ForeColor = ForeColorOut_Color
    End Sub

    Private Sub ButtonStop_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonStop.MouseEnter
        ButtonStop.Focus()
    End Sub

    Private Sub ButtonStop_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonStop.MouseLeave
        Call ButtonStop_LostFocus(sender, e)
    End Sub

    Private Sub ButtonExit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.GotFocus
        ButtonExit.BackColor = BackColorIn_Color  ' to set this background color
        ButtonExit.ForeColor = ForeColorIn_Color ' to set this text color
    End Sub

    Private Sub ButtonExit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.LostFocus
        ButtonExit.BackColor = BackColorOut_Color  ' to return  to the form's background color
        ButtonExit.ForeColor = ForeColorOut_Color
    End Sub

    Private Sub ButtonExit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.MouseEnter
        ButtonExit.Focus()
    End Sub

    Private Sub ButtonExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.MouseLeave
        Call ButtonExit_LostFocus(sender, e)
    End Sub

    Private Sub ButtonClose_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClose.GotFocus
        ButtonClose.BackColor = BackColorIn_Color  ' to set this background color
        ButtonClose.ForeColor = ForeColorIn_Color ' to set this text color
    End Sub

    Private Sub ButtonClose_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClose.LostFocus
        ButtonClose.BackColor = BackColorOut_Color  ' to return  to the form's background color
        ButtonClose.ForeColor = ForeColorOut_Color
    End Sub

    Private Sub ButtonClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClose.MouseEnter
        ButtonClose.Focus()
    End Sub

    Private Sub ButtonClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClose.MouseLeave
        Call ButtonClose_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' When the pointer is over the form but not over a button, focus moves to Close, so Close
    ''' becomes the highlighted button and the one that had focus reverts to normal colors.
    ''' </summary>
    Private Sub FormTrayMenu_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        ButtonClose.Focus()
    End Sub

    ''' <summary>
    ''' Closes the menu first, then runs MainForm's select-voice menu item handler with that menu
    ''' item as sender.
    ''' </summary>
    Private Sub ButtonSelectVoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelectVoice.Click
        Me.Close()
        MainForm.MainForm_MenuStrip1_SelectVoice_SelectVoice_Click(MainForm.MainForm_MenuStrip1_SelectVoice_SelectVoice, New System.EventArgs)
    End Sub

    Private Sub ButtonSelectVoice_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSelectVoice.MouseEnter
        ButtonSelectVoice.Focus()
    End Sub

    Private Sub ButtonSelectVoice_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSelectVoice.MouseLeave
        Call ButtonSelectVoice_LostFocus(sender, e)
    End Sub

    Private Sub ButtonSelectVoice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSelectVoice.GotFocus
        ButtonSelectVoice.BackColor = BackColorIn_Color  ' to set this background color
        ButtonSelectVoice.ForeColor = ForeColorIn_Color ' to set this text color
    End Sub

    Private Sub ButtonSelectVoice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSelectVoice.LostFocus
        ButtonSelectVoice.BackColor = BackColorOut_Color  ' to return  to the form's background color
        ButtonSelectVoice.ForeColor = ForeColorOut_Color
    End Sub

    ''' <summary>
    ''' Closes the menu on any mouse button click on the form background; Click above handles the
    ''' same gesture.
    ''' </summary>
    Private Sub FormTrayMenu_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the files-list form and closes the menu.
    ''' </summary>
    Private Sub ButtonSpeakFilesList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeakFilesList.Click
        FormSpeakFilesList.Show()
        Me.Close()
    End Sub

    Private Sub ButtonSpeakFilesList_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSpeakFilesList.MouseEnter
        ButtonSpeakFilesList.Focus()
    End Sub

    Private Sub ButtonSpeakFilesList_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSpeakFilesList.GotFocus
        ButtonSpeakFilesList.BackColor = BackColorIn_Color  ' to set this background color
        ButtonSpeakFilesList.ForeColor = ForeColorIn_Color ' to set this text color
    End Sub

    Private Sub ButtonSpeakFilesList_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSpeakFilesList.MouseLeave
        Call ButtonSpeakFilesList_LostFocus(sender, e)
    End Sub

    Private Sub ButtonSpeakFilesList_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSpeakFilesList.LostFocus
        ButtonSpeakFilesList.BackColor = BackColorOut_Color  ' to return  to the form's background color
        ButtonSpeakFilesList.ForeColor = ForeColorOut_Color
    End Sub

    ''' <summary>
    ''' Fills in captions and tooltips from MainForm's buttons and menu items, so the menu matches
    ''' MainForm's current texts. Captions built here get a leading "(&amp;X)" prefix, which makes
    ''' that letter the button's access key. Most tooltips come from z with a named constant index.
    ''' </summary>
    Private Sub Language()
        ' Select voice, Open, Speak and Stop copy MainForm's button text unchanged, so they keep
        ' any access key that text already carries.
        ButtonSelectVoice.Text = MainForm.ButtonSelectVoice.Text
        ToolTip1.SetToolTip(ButtonSelectVoice, z(Select_a_voice_in_terms_of_language_Integer))

        ButtonDownLoadTTS.Text = "(&D)" & MainForm.MainForm_MenuStrip1_SelectVoice_DownLoadTTS.Text
        ToolTip1.SetToolTip(ButtonDownLoadTTS, z(Click_here_to_download_more_voices_in_terms_of_lan_Integer))

        ' The same test as in ButtonSayTime_Click picks both the caption and the action, so the
        ' label always matches what a click will do.
        If MainForm.ButtonStopAlarmClock.Visible = False Then
            ButtonSayTime.Text = "(&K)" & MainForm.MainForm_MenuStrip1_Settings_SetAlarmClock.Text
            ToolTip1.SetToolTip(ButtonSayTime, z(Set_Alarm_Clock_Integer))
        Else
            ButtonSayTime.Text = z(Stop_telling_time_Integer)
            ToolTip1.SetToolTip(ButtonSayTime, z(Stop_telling_time_Integer))
        End If

        ButtonTextFiles2SoundFiles.Text = "(&B)" & MainForm.MainForm_MenuStrip1_File_TextFiles2SoundFiles.Text
        ToolTip1.SetToolTip(ButtonTextFiles2SoundFiles, z(Batch_convert_text_files_to_MP3_or_WAV_files_Integer))

        ButtonSpeakFilesList.Text = "(&F)" & MainForm.MainForm_MenuStrip1_Speak_SpeakFilesList.Text
        ToolTip1.SetToolTip(ButtonSpeakFilesList, z(Select_the_files_to_read_aloud_Integer))

        ButtonOpen.Text = MainForm.ButtonOpen.Text
        ToolTip1.SetToolTip(ButtonOpen, z(Open_a_text_file_to_read_aloud_Integer))

        ButtonHelp.Text = "(&H)" & MainForm.MainForm_MenuStrip1_Help_Help.Text
        ToolTip1.SetToolTip(ButtonHelp, z(Help_Integer))

        ButtonSpeak.Text = MainForm.ButtonSpeak.Text
        ' Copied from MainForm's tooltip on its own Speak button, so the two tooltips stay
        ' identical.
        ToolTip1.SetToolTip(ButtonSpeak, MainForm.ToolTip1.GetToolTip(MainForm.ButtonSpeak))

        ButtonStop.Text = MainForm.ButtonStop.Text
        ToolTip1.SetToolTip(ButtonStop, z(Stop_reading_aloud_Integer))

        ButtonExit.Text = "(&E)" & MainForm.MainForm_MenuStrip1_File_Exit.Text
        ' The Exit tooltip is the exit menu item's text, a space, then AppLangName_Str.
        ToolTip1.SetToolTip(ButtonExit, MainForm.MainForm_MenuStrip1_File_Exit.Text & " " & AppLangName_Str)

        ButtonClose.Text = "(&C)" & z(Close_Integer)
        ToolTip1.SetToolTip(ButtonClose, z(Close_the_tray_menu_Integer))
    End Sub
End Class
