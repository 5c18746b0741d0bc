Imports belnelor

' The main window, through the program's own form as the program joins it.
Public Class MainFormTests

    ''' <summary>
    ''' Runs this thread's message loop until Done returns True or Seconds_Integer seconds pass.
    ''' Messages, timers and events posted to this thread's context are handled while a test waits.
    ''' A timeout returns without failing, so callers assert afterwards. Called with Function()
    ''' False, it is a plain wait of that many seconds during which messages are still handled. The
    ''' 20 ms sleep keeps the loop from spinning.
    ''' </summary>
    Friend Shared Sub Pump(ByVal Done As Func(Of Boolean), Optional ByVal Seconds_Integer As Integer = 30)
        ' The deadline is taken once from local time, so a long Done() cannot extend it.
        Dim Until_Date As Date = Now.AddSeconds(Seconds_Integer)
        Do While Not Done() And Now < Until_Date
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ' The program's default form instances (My.Forms) live in the program's assembly.
    Friend Shared ReadOnly Property Forms As belnelor.My.MyProject.MyForms
        Get
            ' The program's shared default instances: every test gets the same MainForm, with
            ' whatever text, voice and settings an earlier test left on it.
            Return belnelor.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Returns the shared main form after it has been shown at least once and the program's load
    ''' flag is set, waiting up to 30 seconds for that flag.
    ''' </summary>
    Friend Shared Function ShownMainForm() As MainForm
        ' The voices made in Load raise their events through the context current then. Under the
        ' program's own start that is this thread's Windows Forms context; xunit gives each test its
        ' own, so a main form made in an earlier test would load under xunit's, and the events would
        ' come on pool threads.
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        ' Show only when hidden, so an already loaded form is not shown again and its Load does
        ' not run a second time.
        If Not Forms.MainForm.Visible Then Forms.MainForm.Show()
        ' IsMainFormLoaded_Boolean is the program's own flag; the context set above must already
        ' be current when Load runs.
        Pump(Function() IsMainFormLoaded_Boolean)
        Return Forms.MainForm
    End Function

    ''' <summary>
    ''' Makes a new empty folder under the temp path, named with a GUID in "N" form (32 hex digits,
    ''' no dashes), and points the program's sound folder variable at it. Tests count the .wav files
    ''' the program writes there, so each fresh folder keeps earlier readings out of the count. The
    ''' variable is process-wide and stays set for the tests that follow.
    ''' </summary>
    Friend Shared Function NewSoundFolder() As String
        Dim Folder_String As String = Path.Combine(Path.GetTempPath(), "sound" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder_String)
        Environment.SetEnvironmentVariable("BELNELOR_SOUND_DIR", Folder_String)
        Return Folder_String
    End Function

    ' Runs Action with "Shut down after reading or conversion" ticked; tells whether the countdown then shows.
    Friend Shared Function ShowsShutDown(ByVal Action As Action) As Boolean
        ' The shut-down tick is cleared again before the countdown's visibility is read, so later
        ' tests start without it.
        Dim Form As MainForm = ShownMainForm()
        Form.MainForm_MenuStrip1_Settings_ShutDown.Checked = True
        Action()
        Form.MainForm_MenuStrip1_Settings_ShutDown.Checked = False
        ' Assigning to the function name sets the result first, so the countdown window can still
        ' be closed before returning.
        ShowsShutDown = Forms.FormShutDown.Visible
        Forms.FormShutDown.Close()
    End Function

    ''' <summary>
    ''' Reads Text_String Times_Integer times, either the whole text or paragraph by paragraph. It
    ''' waits up to 60 seconds for SpeakState_UInt16 to return to 0 (idle), then returns the paths
    ''' of the .wav files written to a fresh folder. Callers treat the number of files as the number
    ''' of readings.
    ''' </summary>
    Private Shared Function ReadAloud(ByVal Text_String As String, ByVal Times_Integer As Integer, ByVal ByParagraph_Boolean As Boolean) As String()
        Dim Form As MainForm = ShownMainForm()
        Dim Folder_String As String = NewSoundFolder()
        Form.TextBox1.Text = Text_String
        ' The caret is put at the start, so no selection left from an earlier test remains on the
        ' text.
        Form.TextBox1.Select(0, 0)
        Form.NumericUpDownSpeakTimes.Value = Times_Integer
        If ByParagraph_Boolean Then Form.MainForm_MenuStrip1_Speak_SpeakParagraphCircularly.PerformClick() Else Form.ButtonSpeak.PerformClick()
        Pump(Function() Form.SpeakState_UInt16 = 0, 60)
        ' Sorted by path, so that callers get the same order on every run.
        Return Directory.GetFiles(Folder_String, "*.wav").OrderBy(Function(f) f).ToArray()
    End Function

    <Fact>
    Public Sub StartsWithTextsVoiceAndRegistry()
        Dim Form As MainForm = ShownMainForm()
        ' The caption's "&R" is the Alt+R access key, shown here with the form idle.
        Assert.Equal("(&R)Read aloud", Form.ButtonSpeak.Text)
        Assert.Contains("eSpeak-", Form.LabelVoiceName.Text)
        Assert.True(Form.AppNotifyIcon.Visible)
        ' Mono's own menu would hide the designer's right-click menu.
        Assert.Null(Form.TextBox1.ContextMenu)
        ' The voice settings key exists once Load has run.
        Assert.NotNull(Registry.CurrentUser.OpenSubKey("Software\GalteZo\MainTTSset"))
        Assert.NotNull(Registry.CurrentUser.OpenSubKey("Software\Microsoft\Internet Explorer\MenuExt\" & ClassInstallSet32_Reg_RightClickMenu_Speak_Str))
        ' The entries again where the old menu names were never written; the program's path is quoted.
        CInstallSet32.IERightClick_RegWrite()
        CInstallSet32.TxtFileRightClick_RegWrite()
        ' The command's default value is the quoted program path followed by %1. For a program at
        ' C:\P\a.exe, the value is "C:\P\a.exe" %1.
        Assert.Equal("""" & MyApp.MainExeFile_String & """ %1", Registry.ClassesRoot.OpenSubKey("txtfile\shell\GalteZo\command").GetValue(""))
        ' German has no file here: English is loaded and ticked instead.
        Form.MainForm_MenuStrip1_LanguageUI_German.PerformClick()
        Assert.True(Form.MainForm_MenuStrip1_LanguageUI_English.Checked)
        Assert.False(Form.MainForm_MenuStrip1_LanguageUI_German.Checked)
        ' The shared setting names the language actually loaded, not the one clicked.
        Assert.Equal("English", MainControlsSet.UILanguageName_String)
    End Sub

    <Fact>
    Public Sub ChoosingAVoiceChangesTheLabelAndIsKept()
        Dim Form As MainForm = ShownMainForm()
        ' The voice dialog's list rows as text; each row ends with the interface kind of its
        ' voice.
        Dim Rows As List(Of String) = Forms.SelectVoice.ListBox1.Items.Cast(Of Object).Select(Function(o) o.ToString).ToList()
        Assert.Contains(Rows, Function(r) r.StartsWith("eSpeak-") And r.EndsWith("(TTS4.0)"))
        Assert.Contains(Rows, Function(r) r.StartsWith("eSpeak-") And r.EndsWith("(TTS5.1)"))
        ' If the row is absent, IndexOf gives -1, which clears the selection, and the label
        ' assertion below then fails.
        Dim Row_Integer As Integer = Rows.IndexOf("eSpeak-EN (TTS5.1)")
        ' The button returns only after the dialog closes, so the choice has to be made from its
        ' Shown event: pick the row, then close.
        AddHandler Forms.SelectVoice.Shown, Sub()
                                          Forms.SelectVoice.ListBox1.SelectedIndex = Row_Integer
                                          Forms.SelectVoice.Close()
                                      End Sub
        Form.ButtonSelectVoice.PerformClick()
        Assert.Contains("eSpeak-EN (TTS5.1)", Form.LabelVoiceName.Text)
        Dim Key_RegistryKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\GalteZo\MainTTSset")
        ' The name is stored without the "(TTS5.1)" suffix, and the version is stored as the
        ' number 51.
        Assert.Equal("eSpeak-EN", Key_RegistryKey.GetValue("name_String"))
        Assert.Equal(51, Key_RegistryKey.GetValue("ver_UInt16"))
        ' As at the next start: the stored rate (0..100) reaches the voice as -10..10.
        Forms.SelectVoice.LoadTTSset()
        ' A stored rate of 50 becomes the voice rate 50 / 5 - 10 = 0.
        Assert.Equal(50, ChangeVoice_TTS_Set.rate_Integer)
        Assert.Equal(0, Forms.SelectVoice.SPVoicev51_00.Rate)
    End Sub

    <Fact>
    Public Sub ReadsAloudOnceRepeatedAndByParagraph()
        ' One reading of two sentences gives one file: the whole text is read as a single piece.
        Assert.Single(ReadAloud("Hello there. Good day to you.", 1, False))
        ' Three repeats give three files.
        Assert.Equal(3, ReadAloud("Hello there.", 3, False).Length)
        ' By paragraph and twice: the blank line is not a paragraph, so 3 paragraphs × 2 = 6
        ' files.
        Assert.Equal(6, ReadAloud("One." & vbCrLf & "Two." & vbCrLf & vbCrLf & "Three.", 2, True).Length)
        ' Text of spaces only writes no file.
        Assert.Empty(ReadAloud("   ", 1, False))
    End Sub

    <Fact>
    Public Sub PauseResumeAndStopChangeTheCaption()
        Dim Form As MainForm = ShownMainForm()
        NewSoundFolder()
        Form.NumericUpDownSpeakTimes.Value = 1
        Form.TextBox1.Text = "This is a rather long sentence that takes a few seconds to read aloud for the test."
        ' Each click changes the caption at once: idle → reading (Pause), reading → paused
        ' (Resume), paused → reading again.
        Form.ButtonSpeak.PerformClick()
        Assert.Equal("(&R)Pause", Form.ButtonSpeak.Text)
        Form.ButtonSpeak.PerformClick()
        Assert.Equal("(&R)Resume", Form.ButtonSpeak.Text)
        Form.ButtonSpeak.PerformClick()
        Assert.Equal("(&R)Pause", Form.ButtonSpeak.Text)
        Form.ButtonStop.PerformClick()
        Assert.Equal("(&R)Read aloud", Form.ButtonSpeak.Text)
        ' Stop brings the state back to idle, 0, not just the caption.
        Assert.Equal(0, Form.SpeakState_UInt16)
    End Sub

    <Fact>
    Public Sub PauseThenStopLeavesTheVoiceAbleToReadAgain()
        Dim Form As MainForm = ShownMainForm()
        Dim Text_String As String = "Hello there. Good day to you."
        ' The same round is run once for each voice kind, 4.0 and 5.1.
        For Each Ver_UInt16 As UInt16 In New UInt16() {40, 51}
            Form1_TTS_Set.ver_UInt16 = Ver_UInt16
            ' Single also asserts that exactly one file was written. Its length is the reference
            ' for a complete reading.
            Dim Full_Long As Long = New FileInfo(ReadAloud(Text_String, 1, False).Single()).Length
            Form.ButtonSpeak.PerformClick()
            ' About one second of reading before the pause.
            Pump(Function() False, 1)
            Form.ButtonSpeak.PerformClick()
            Form.ButtonStop.PerformClick()
            ' The reading after Stop must be as long as the reference, so the voice reads the
            ' whole text again rather than continuing from where it was paused.
            Assert.Equal(Full_Long, New FileInfo(ReadAloud(Text_String, 1, False).Last()).Length)
        Next
    End Sub

    <Fact>
    Public Sub StopAfterAChangeOfVoiceKindStopsTheVoiceThatReads()
        Dim Form As MainForm = ShownMainForm()
        ' A 5.1 setting: rate 50 (voice rate 0) and volume 100.
        Dim Voice51_TTS_Set As New TTS_Set With {.ver_UInt16 = 51, .id_UInt16 = 1, .name_String = "eSpeak-AF", .rate_Integer = 50, .volume_Integer = 100}
        ChangeVoice_TTS_Set = Voice51_TTS_Set
        Form.SetLabelTTSName()
        Dim Text_String As String = "Hello there. Good day to you."
        ' Length of one complete reading with this 5.1 voice, before any stop.
        Dim Full_Long As Long = New FileInfo(ReadAloud(Text_String, 1, False).Single()).Length
        ' Reading on, then paused: a 4.0 voice is chosen before Stop, then the 5.1 voice again.
        For Each Pause_Boolean As Boolean In New Boolean() {False, True}
            Dim Folder_String As String = NewSoundFolder()
            Form.TextBox1.Text = "This is a rather long sentence that takes a few seconds to read aloud for the test, and then some more."
            Form.ButtonSpeak.PerformClick()
            ' Waits until the first file appears, that is, until the reading is under way.
            Pump(Function() Directory.GetFiles(Folder_String, "*.wav").Length > 0)
            If Pause_Boolean Then Form.ButtonSpeak.PerformClick()
            ' A 4.0 setting whose rate 175 and volume 65535 lie outside the 5.1 ranges.
            ChangeVoice_TTS_Set = New TTS_Set With {.ver_UInt16 = 40, .id_UInt16 = 1, .name_String = "eSpeak-AF", .rate_Integer = 175, .volume_Integer = 65535}
            Form.SetLabelTTSName()
            Form.ButtonStop.PerformClick()
            Pump(Function() False, 1)
            ' The file length is read once, then again a second later. Equal lengths mean Stop
            ' halted the 5.1 voice that was writing. Single means no second file was started.
            Dim Stopped_Long As Long = New FileInfo(Directory.GetFiles(Folder_String, "*.wav").Single()).Length
            Pump(Function() False, 1)
            Assert.Equal(Stopped_Long, New FileInfo(Directory.GetFiles(Folder_String, "*.wav").Single()).Length)
            ChangeVoice_TTS_Set = Voice51_TTS_Set
            Form.SetLabelTTSName()
            ' Back on the 5.1 voice, a full reading still has the reference length.
            Assert.Equal(Full_Long, New FileInfo(ReadAloud(Text_String, 1, False).Single()).Length)
        Next
    End Sub

    <Fact>
    Public Sub ParagraphsAfterACutTTS40ReadingEndAfterTheLastParagraph()
        Dim Form As MainForm = ShownMainForm()
        Form1_TTS_Set.ver_UInt16 = 40
        Dim Folder_String As String = NewSoundFolder()
        Form.NumericUpDownSpeakTimes.Value = 1
        Form.TextBox1.Text = "One." & vbCrLf & "Two."
        Form.TextBox1.Select(0, 0)
        Form.ButtonSpeak.PerformClick()
        ' Once the plain reading has written its file, starting by paragraph cuts that reading
        ' off.
        Pump(Function() Directory.GetFiles(Folder_String, "*.wav").Length > 0)
        Form.MainForm_MenuStrip1_Speak_SpeakParagraphCircularly.PerformClick()
        ' Waits up to 60 seconds for idle; the count below is taken only after that.
        Pump(Function() Form.SpeakState_UInt16 = 0, 60)
        ' The cut reading, then both paragraphs, each sound whole when the reading ends.
        Assert.Equal(3, Directory.GetFiles(Folder_String, "*.wav").Length)
    End Sub

    <Fact>
    Public Sub VoiceByLanguageTakesAVoiceOfThatLanguage()
        Dim Form As MainForm = ShownMainForm()
        ' Before any choice, the combo shows the prompt text rather than a language.
        Assert.Equal(Select_Voice_by_Language_Str, Form.ComboBoxSelectVoice.Text)
        ' The opened list is wide enough to read its items, not the arrow's width.
        Assert.InRange(Form.ComboBoxSelectVoice.DropDownWidth, 60, 400)
        ' After a SAPI 4.0 voice (its rate and volume beyond the 5.1 range), as on a first start.
        ChangeVoice_TTS_Set = New TTS_Set With {.ver_UInt16 = 40, .id_UInt16 = 1, .name_String = "eSpeak-AF", .rate_Integer = 175, .volume_Integer = 65535}
        Form.SetLabelTTSName()
        ' If the item is missing, IndexOf gives -1 and no item is selected.
        Form.ComboBoxSelectVoice.SelectedIndex = Form.ComboBoxSelectVoice.Items.IndexOf("英语")
        ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, which Windows
        ' Forms raises only for a user's choice, so the handler is called through reflection.
        GetType(MainForm).GetMethod("ComboBoxSelectVoice_SelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form, New Object() {Form.ComboBoxSelectVoice, EventArgs.Empty})
        ' CInt makes both sides Integer for Assert.Equal.
        Assert.Equal(51, CInt(Form1_TTS_Set.ver_UInt16))
        Assert.StartsWith("eSpeak-EN", Form1_TTS_Set.name_String)
        ' The combo goes back to its prompt item once the voice is taken.
        Assert.Equal(0, Form.ComboBoxSelectVoice.SelectedIndex)
        ' The 5.1 default rate (0, kept as (0 + 10) * 5) and the voice's volume.
        Assert.Equal(50, Form1_TTS_Set.rate_Integer)
        ' The live 5.1 voice got rate 0, matching the stored 50.
        Assert.Equal(0, Form.SpVoiceV5.Rate)
        Assert.Equal(100, Form1_TTS_Set.volume_Integer)
    End Sub
End Class
