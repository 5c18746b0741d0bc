''' <summary>
''' Slide reading of a word-list file (one word or phrase a line): each line is shown large in
''' LabelWord and spoken with the current voice (Form1_TTS_Set), one after another at the interval
''' of HScrollBar1 in seconds. The rounds repeat until Stop; with Random each round visits every
''' line once in a new order.
''' </summary>
Public Class SlideReadAloud
    ''' <summary>
    ''' The form speaks with its own voice objects, set to Form1_TTS_Set at each Begin. MainForm's
    ''' SpVoiceV5 and DirectSSv40_01 raise MainForm's end-of-reading events (repeat, exit, shut
    ''' down), which a word of the slide must not trigger, and they may be reading the text box.
    ''' </summary>
    Private SpVoiceV5_Slide As SpeechLib.SpVoice
    Private DirectSSv40_Slide As ACTIVEVOICEPROJECTLib.DirectSS
    ''' <summary>
    ''' Words_String holds the lines in file order. Order_Integer holds this round's order as
    ''' indices into Words_String, and Position_Integer the place in Order_Integer of the word shown.
    ''' </summary>
    Private Words_String() As String
    Private Order_Integer() As Integer
    Private Position_Integer As Integer
    Private isPaused_Boolean As Boolean
    ''' <summary>
    ''' LabelWord's place in the window and the window's client size, taken at Load and given back
    ''' when the full window ends.
    ''' </summary>
    Private LabelWordBounds_Rectangle As Rectangle
    Private ClientSize_Size As Size

    ''' <summary>
    ''' Reads the non-blank lines of the file into Words_String. Returns "" when there are words,
    ''' otherwise the message for a missing or an empty file.
    ''' </summary>
    Friend Function LoadWords(ByVal FileName_String As String) As String
        If Not IO.File.Exists(FileName_String) Then
            Return FileName_String & " " & z(does_not_exist_Please_check_it_Integer)
        End If
        Dim Words_List As New List(Of String)
        ' Encoding.Default reads ANSI files; a Unicode, big endian or UTF-8 byte order mark is
        ' still recognised.
        For Each Line_String As String In IO.File.ReadAllLines(FileName_String, System.Text.Encoding.Default)
            If Line_String.Trim <> "" Then Words_List.Add(Line_String.Trim)
        Next
        If Words_List.Count = 0 Then
            Return FileName_String & " " & z(is_empty_Integer)
        End If
        Words_String = Words_List.ToArray
        Return ""
    End Function
    ''' <summary>
    ''' Starts a round at its first word: file order, or with Random a shuffle (Fisher-Yates) of it.
    ''' </summary>
    Private Sub NewRound()
        Dim i As Integer
        ReDim Order_Integer(Words_String.Length - 1)
        For i = 0 To Order_Integer.Length - 1
            Order_Integer(i) = i
        Next i
        If CheckBoxRandom.Checked = True Then
            Randomize()
            Dim j As Integer
            Dim Swap_Integer As Integer
            For i = Order_Integer.Length - 1 To 1 Step -1
                j = Int(Rnd() * (i + 1))
                Swap_Integer = Order_Integer(i)
                Order_Integer(i) = Order_Integer(j)
                Order_Integer(j) = Swap_Integer
            Next i
        End If
        Position_Integer = 0
    End Sub
    ''' <summary>
    ''' Moves Step_Integer words (1 next, -1 previous, 0 the same), shows the word and speaks it.
    ''' Past the last word a new round begins; before the first comes the last of this round.
    ''' </summary>
    Private Sub ShowWord(ByVal Step_Integer As Integer)
        Position_Integer = Position_Integer + Step_Integer
        If Position_Integer > Order_Integer.Length - 1 Then NewRound()
        If Position_Integer < 0 Then Position_Integer = Order_Integer.Length - 1
        LabelWord.Text = Words_String(Order_Integer(Position_Integer))
        SpeakWord(LabelWord.Text)
    End Sub
    Private Sub SpeakWord(ByVal Word_String As String)
        On Error Resume Next
        Select Case Form1_TTS_Set.ver_UInt16
            Case 40
                DirectSSv40_Slide.AudioReset()
                DirectSSv40_Slide.Speak(Word_String)
            Case 51
                SpVoiceV5_Slide.Speak(Word_String, SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync Or SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        End Select
    End Sub
    ''' <summary>
    ''' Sets the form's voice to MainForm's current voice, its volume and rate.
    ''' </summary>
    Private Sub SetVoice()
        On Error Resume Next
        LabelCurrentVoice.Text = z(The_current_voice_Integer) & ": " & Form1_TTS_Set.name_String
        Select Case Form1_TTS_Set.ver_UInt16
            Case 40
                If DirectSSv40_Slide Is Nothing Then
                    DirectSSv40_Slide = New ACTIVEVOICEPROJECTLib.DirectSSClass
                    DirectSSv40_Slide.Initialized = 1
                End If
                MainForm.SetDirectSSv40ToCurrentVoice(DirectSSv40_Slide)
            Case 51
                If SpVoiceV5_Slide Is Nothing Then
                    SpVoiceV5_Slide = New SpeechLib.SpVoiceClass
                End If
                MainForm.SetSpVoiceV5ToCurrentVoice(SpVoiceV5_Slide)
        End Select
    End Sub
    Private Sub ButtonBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBegin.Click
        Dim Msg_String As String = LoadWords(TextBoxFileName.Text)
        If Msg_String <> "" Then
            MessageBox.Show(Msg_String, MyApp.Msg_BoxTitle_String)
            Exit Sub
        End If
        SetVoice()
        NewRound()
        ShowWord(0)
        SetButtons(True)
        TimerSlide.Enabled = True
        If CheckBoxFullWindow.Checked = True Then ScreenFull()
    End Sub
    Private Sub TimerSlide_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSlide.Tick
        ShowWord(1)
    End Sub
    Private Sub ButtonNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNext.Click
        ' The timer starts again, so the word chosen by hand is shown for a whole interval.
        TimerSlide.Enabled = False
        ShowWord(1)
        TimerSlide.Enabled = True
    End Sub
    Private Sub ButtonPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrevious.Click
        TimerSlide.Enabled = False
        ShowWord(-1)
        TimerSlide.Enabled = True
    End Sub
    ''' <summary>
    ''' The caption cycles between Pause and Resume. Previous and Next wait while paused.
    ''' </summary>
    Private Sub ButtonPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPause.Click
        On Error Resume Next
        isPaused_Boolean = Not isPaused_Boolean
        TimerSlide.Enabled = Not isPaused_Boolean
        ButtonPrevious.Enabled = Not isPaused_Boolean
        ButtonNext.Enabled = Not isPaused_Boolean
        If isPaused_Boolean Then
            ButtonPause.Text = "(&U)" & z(Resume_Integer)
            ToolTip1.SetToolTip(ButtonPause, z(Resume_reading_aloud_Integer))
            Select Case Form1_TTS_Set.ver_UInt16
                Case 40
                    DirectSSv40_Slide.AudioPause()
                Case 51
                    SpVoiceV5_Slide.Pause()
            End Select
        Else
            ButtonPause.Text = "(&U)" & z(Pause_Integer)
            ToolTip1.SetToolTip(ButtonPause, z(Pause_reading_Integer))
            Select Case Form1_TTS_Set.ver_UInt16
                Case 40
                    DirectSSv40_Slide.AudioResume()
                Case 51
                    SpVoiceV5_Slide.Resume()
            End Select
        End If
    End Sub
    Private Sub ButtonStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStop.Click
        SlideStop()
    End Sub
    ''' <summary>
    ''' Stops the slide and the word being spoken. A paused voice is resumed first, so the next
    ''' Begin is heard.
    ''' </summary>
    Private Sub SlideStop()
        On Error Resume Next
        TimerSlide.Enabled = False
        If isPaused_Boolean Then ButtonPause_Click(ButtonPause, New EventArgs)
        Select Case Form1_TTS_Set.ver_UInt16
            Case 40
                DirectSSv40_Slide.AudioReset()
            Case 51
                SpVoiceV5_Slide.Speak("", SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        End Select
        SetButtons(False)
        ScreenNormal()
    End Sub
    Private Sub SetButtons(ByVal isReading_Boolean As Boolean)
        ButtonBegin.Enabled = Not isReading_Boolean
        ButtonPause.Enabled = isReading_Boolean
        ButtonStop.Enabled = isReading_Boolean
        ButtonPrevious.Enabled = isReading_Boolean
        ButtonNext.Enabled = isReading_Boolean
    End Sub
    ''' <summary>
    ''' The word fills the whole screen; a double-click on it restores the window.
    ''' </summary>
    Private Sub ScreenFull()
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.WindowState = FormWindowState.Maximized
        LabelWord.Dock = DockStyle.Fill
        LabelWord.BringToFront()
        ToolTip1.SetToolTip(LabelWord, z(Doubleclick_to_restore_the_default_window_Integer))
    End Sub
    Private Sub ScreenNormal()
        LabelWord.Dock = DockStyle.None
        ' Under Mono the undocked label already says its old bounds while its window keeps the full
        ' size; a change of bounds first makes the window take the old place and size again.
        LabelWord.Bounds = Rectangle.Empty
        LabelWord.Bounds = LabelWordBounds_Rectangle
        Me.WindowState = FormWindowState.Normal
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        ' Mono keeps the borderless size, so the frame would take its room from the buttons.
        Me.ClientSize = ClientSize_Size
        ToolTip1.SetToolTip(LabelWord, z(Doubleclick_to_restore_the_full_window_Integer))
    End Sub
    Private Sub LabelWord_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelWord.DoubleClick
        If LabelWord.Dock = DockStyle.Fill Then
            ScreenNormal()
        Else
            ScreenFull()
        End If
    End Sub
    Private Sub HScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar1.ValueChanged
        TimerSlide.Interval = HScrollBar1.Value * 1000
        LabelInterval.Text = z(Slideshow_interval_Integer) & ": " & HScrollBar1.Value & " " & z(Seconds_Integer)
    End Sub
    Private Sub ButtonSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelect.Click
        OpenFileDialog1.FileName = TextBoxFileName.Text
        If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            TextBoxFileName.Text = OpenFileDialog1.FileName
        End If
    End Sub
    ''' <summary>
    ''' Opens the word-list file with the program the system uses for it.
    ''' </summary>
    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        If Not IO.File.Exists(TextBoxFileName.Text) Then
            MessageBox.Show(TextBoxFileName.Text & " " & z(does_not_exist_Please_check_it_Integer), MyApp.Msg_BoxTitle_String)
            Exit Sub
        End If
        Process.Start(TextBoxFileName.Text)
    End Sub
    Private Sub ButtonColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonColor.Click
        ColorDialog1.Color = LabelWord.BackColor
        If ColorDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            LabelWord.BackColor = ColorDialog1.Color
        End If
    End Sub
    Private Sub ButtonFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFont.Click
        FontDialog1.Font = LabelWord.Font
        If FontDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            LabelWord.Font = FontDialog1.Font
        End If
    End Sub
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
    Private Sub SlideReadAloud_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SlideStop()
        SaveSlideSpeak()
    End Sub
    Private Sub SaveSlideSpeak()
        On Error GoTo ErrHandler
        Dim key As Microsoft.Win32.RegistryKey
        key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\GalteZo\SlideSpeak")
        key.SetValue("FileName_String", TextBoxFileName.Text, Microsoft.Win32.RegistryValueKind.String)
        key.SetValue("Interval_Integer", HScrollBar1.Value, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("Random_Boolean", CStr(CheckBoxRandom.Checked), Microsoft.Win32.RegistryValueKind.String)
        key.SetValue("FullWindow_Boolean", CStr(CheckBoxFullWindow.Checked), Microsoft.Win32.RegistryValueKind.String)
        key.SetValue("BackColor_Integer", LabelWord.BackColor.ToArgb, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("FontName_String", LabelWord.Font.Name, Microsoft.Win32.RegistryValueKind.String)
        key.SetValue("FontSize_Single", CStr(LabelWord.Font.Size), Microsoft.Win32.RegistryValueKind.String)
        key.SetValue("FontStyle_Integer", CInt(LabelWord.Font.Style), Microsoft.Win32.RegistryValueKind.DWord)
        key.Close()
        Exit Sub
ErrHandler:
    End Sub
    ''' <summary>
    ''' Without the key the designer's values stay. A value that can't be read stops the reading
    ''' there and leaves the rest as they are.
    ''' </summary>
    Private Sub ReadSlideSpeak()
        On Error GoTo ErrHandler
        Dim key As Microsoft.Win32.RegistryKey
        key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\GalteZo\SlideSpeak", False)
        If key Is Nothing Then
            Exit Sub
        End If
        TextBoxFileName.Text = key.GetValue("FileName_String")
        HScrollBar1.Value = key.GetValue("Interval_Integer")
        CheckBoxRandom.Checked = key.GetValue("Random_Boolean")
        CheckBoxFullWindow.Checked = key.GetValue("FullWindow_Boolean")
        LabelWord.BackColor = Color.FromArgb(key.GetValue("BackColor_Integer"))
        LabelWord.Font = New Font(CStr(key.GetValue("FontName_String")), CSng(key.GetValue("FontSize_Single")), CType(key.GetValue("FontStyle_Integer"), FontStyle))
        key.Close()
        Exit Sub
ErrHandler:
    End Sub
    Private Sub Language()
        Me.Text = z(Slide_reading_aloud_words_Integer)
        ButtonBegin.Text = "(&B)" & z(Begin_Integer)
        ToolTip1.SetToolTip(ButtonBegin, z(Begin_to_read_aloud_the_words_one_by_one_Integer))
        ButtonPause.Text = "(&U)" & z(Pause_Integer)
        ToolTip1.SetToolTip(ButtonPause, z(Pause_reading_Integer))
        ButtonStop.Text = "(&S)" & z(Stop_Integer)
        ToolTip1.SetToolTip(ButtonStop, z(Stop_reading_aloud_Integer))
        ButtonPrevious.Text = "(&P)" & z(Previous_word_Integer)
        ToolTip1.SetToolTip(ButtonPrevious, z(Read_aloud_the_previous_Integer))
        ButtonNext.Text = "(&N)" & z(Next_word_Integer)
        ToolTip1.SetToolTip(ButtonNext, z(Read_aloud_the_following_Integer))
        ButtonSelect.Text = "(&W)" & z(Select_file_Integer)
        ToolTip1.SetToolTip(ButtonSelect, z(Select_the_file_of_words_Integer))
        ButtonEdit.Text = "(&E)" & z(Edit_Integer)
        ToolTip1.SetToolTip(ButtonEdit, z(Edit_word_list_file_Integer))
        ButtonColor.Text = "(&O)" & z(Change_the_background_color_Integer)
        ButtonFont.Text = "(&F)" & z(Font_Integer)
        CheckBoxRandom.Text = "(&R)" & z(Random_Integer)
        ToolTip1.SetToolTip(CheckBoxRandom, z(Read_aloud_words_at_random_Integer))
        CheckBoxFullWindow.Text = "(&D)" & z(Full_window_Integer)
        ToolTip1.SetToolTip(CheckBoxFullWindow, z(Fullscreen_as_reading_aloud_Integer))
        ToolTip1.SetToolTip(HScrollBar1, z(Slideshow_interval_Integer))
        ToolTip1.SetToolTip(LabelWord, z(Doubleclick_to_restore_the_full_window_Integer))
        ButtonClose.Text = "(&C)" & z(Close_Integer)
        ToolTip1.SetToolTip(ButtonClose, z(Close_this_window_Integer))
        LabelInterval.Text = z(Slideshow_interval_Integer) & ": " & HScrollBar1.Value & " " & z(Seconds_Integer)
        LabelCurrentVoice.Text = z(The_current_voice_Integer) & ": " & Form1_TTS_Set.name_String
    End Sub
    Private Sub SlideReadAloud_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Language()
        LabelWordBounds_Rectangle = LabelWord.Bounds
        ClientSize_Size = Me.ClientSize
        ReadSlideSpeak()
    End Sub

End Class
