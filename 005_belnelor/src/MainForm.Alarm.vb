Partial Public Class MainForm

    ''' <summary>
    ''' How many more times the sounding alarm rings and says its sentence; the daily alarm sounds
    ''' SayatMinuteEveryDayTimes_UInt16 times in a row, every other alarm once.
    ''' </summary>
    Private AlarmSayTimesLeft_UInt16 As UInt16
    ''' <summary>
    ''' The SAPI 5.1 voice that says the time, beside DirectSSv40_SayTime for SAPI 4.0; the
    ''' conversion has SPVoicev51_01.
    ''' </summary>
    Private WithEvents SpVoiceV5_SayTime As SpeechLib.SpVoice

    Private Sub MainForm_MenuStrip1_Settings_SetAlarmClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Settings_SetAlarmClock.Click
        FormSetAlarmClock.Show()
    End Sub

    ''' <summary>
    ''' Reads the alarm settings of Software\GalteZo\SetalarmClock into sTime; on a first start
    ''' no alarm is set and the sentence parts come from the interface language, so this runs
    ''' after the language file is read.
    ''' </summary>
    Friend Shared Sub LoadAlarmClockSet()
        Dim key As Microsoft.Win32.RegistryKey
        key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\GalteZo\SetalarmClock", False)
        If key Is Nothing Then
            sTime.SaySentence_String = z(Time_is_Integer)
            sTime.SaySentenceHour_String = FormSetAlarmClock_TextBoxSaySentenceHour_Text_Str
            sTime.SaySentenceMinute_String = z(minutes_Integer)
            sTime.MusicFile_String = ""
            sTime.SayatIntervalMinutes_Long = 60
            sTime.SayatHourEveryDay_Integer = 7
            sTime.SayatMinuteEveryDayTimes_UInt16 = 1
        Else
            sTime.isSayEveryHour_Boolean = key.GetValue("isSayEveryHour_Boolean")
            sTime.isSayEveryHalf_Boolean = key.GetValue("isSayEveryHalf_Boolean")
            sTime.isSayEveryQuarter_Boolean = key.GetValue("isSayEveryQuarter_Boolean")
            sTime.SaySentence_String = key.GetValue("SaySentence_String")
            sTime.SaySentenceHour_String = key.GetValue("SaySentenceHour_String")
            sTime.SaySentenceMinute_String = key.GetValue("SaySentenceMinute_String")
            sTime.MusicFile_String = key.GetValue("MusicFile_String")
            sTime.isSayatIntervalsOfSomeMinutes_Boolean = key.GetValue("isSayatIntervalsOfSomeMinutes_Boolean")
            sTime.SayatIntervalMinutes_Long = key.GetValue("SayatIntervalMinutes_Long")
            sTime.isSayatMinuteofEveryHour_Boolean = key.GetValue("isSayatMinuteofEveryHour_Boolean")
            sTime.SayatMinuteOfEveryHour_Integer = key.GetValue("SayatMinuteOfEveryHour_Integer")
            sTime.isSayatTimeEveryDay_Boolean = key.GetValue("isSayatTimeEveryDay_Boolean")
            sTime.SayatHourEveryDay_Integer = key.GetValue("SayatHourEveryDay_Integer")
            sTime.SayatMinuteEveryDay_Integer = key.GetValue("SayatMinuteEveryDay_Integer")
            sTime.SayatMinuteEveryDayTimes_UInt16 = key.GetValue("SayatMinuteEveryDayTimes_UInt16")
            key.Close()
        End If
        ' The intervals of N minutes count from the start of the program.
        AlarmBegin_DateTime = Now
    End Sub

    ''' <summary>
    ''' Keeps sTime in Software\GalteZo\SetalarmClock, one value per field; flags and numbers as
    ''' DWORD, the minutes interval as QWORD.
    ''' </summary>
    Friend Shared Sub SaveAlarmClockSet()
        Dim key As Microsoft.Win32.RegistryKey
        key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\GalteZo\SetalarmClock")
        key.SetValue("isSayEveryHour_Boolean", sTime.isSayEveryHour_Boolean, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("isSayEveryHalf_Boolean", sTime.isSayEveryHalf_Boolean, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("isSayEveryQuarter_Boolean", sTime.isSayEveryQuarter_Boolean, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("SaySentence_String", sTime.SaySentence_String, Microsoft.Win32.RegistryValueKind.String)
        key.SetValue("SaySentenceHour_String", sTime.SaySentenceHour_String, Microsoft.Win32.RegistryValueKind.String)
        key.SetValue("SaySentenceMinute_String", sTime.SaySentenceMinute_String, Microsoft.Win32.RegistryValueKind.String)
        key.SetValue("MusicFile_String", sTime.MusicFile_String, Microsoft.Win32.RegistryValueKind.String)
        key.SetValue("isSayatIntervalsOfSomeMinutes_Boolean", sTime.isSayatIntervalsOfSomeMinutes_Boolean, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("SayatIntervalMinutes_Long", sTime.SayatIntervalMinutes_Long, Microsoft.Win32.RegistryValueKind.QWord)
        key.SetValue("isSayatMinuteofEveryHour_Boolean", sTime.isSayatMinuteofEveryHour_Boolean, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("SayatMinuteOfEveryHour_Integer", sTime.SayatMinuteOfEveryHour_Integer, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("isSayatTimeEveryDay_Boolean", sTime.isSayatTimeEveryDay_Boolean, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("SayatHourEveryDay_Integer", sTime.SayatHourEveryDay_Integer, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("SayatMinuteEveryDay_Integer", sTime.SayatMinuteEveryDay_Integer, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("SayatMinuteEveryDayTimes_UInt16", sTime.SayatMinuteEveryDayTimes_UInt16, Microsoft.Win32.RegistryValueKind.DWord)
        key.Close()
    End Sub

    ''' <summary>
    ''' How many times the alarm sounds in the minute of Now_DateTime under sTime: 0 when no
    ''' setting matches, the set number of times at the daily time, else 1.
    ''' </summary>
    Friend Shared Function AlarmTimes_UInt16(ByVal Now_DateTime As Date) As UInt16
        Dim Minute_Integer As Integer = Now_DateTime.Minute
        If sTime.isSayatTimeEveryDay_Boolean And Now_DateTime.Hour = sTime.SayatHourEveryDay_Integer And Minute_Integer = sTime.SayatMinuteEveryDay_Integer Then Return sTime.SayatMinuteEveryDayTimes_UInt16
        If sTime.isSayEveryHour_Boolean And Minute_Integer = 0 Then Return 1
        If sTime.isSayEveryHalf_Boolean And Minute_Integer Mod 30 = 0 Then Return 1
        If sTime.isSayEveryQuarter_Boolean And Minute_Integer Mod 15 = 0 Then Return 1
        If sTime.isSayatMinuteofEveryHour_Boolean And Minute_Integer = sTime.SayatMinuteOfEveryHour_Integer Then Return 1
        If sTime.isSayatIntervalsOfSomeMinutes_Boolean Then
            ' Minute turns passed since AlarmBegin_DateTime; an interval of 1 sounds at every turn.
            Dim Passed_Long As Long = Now_DateTime.Ticks \ TimeSpan.TicksPerMinute - AlarmBegin_DateTime.Ticks \ TimeSpan.TicksPerMinute
            If Passed_Long > 0 And Passed_Long Mod sTime.SayatIntervalMinutes_Long = 0 Then Return 1
        End If
        Return 0
    End Function

    ''' <summary>
    ''' The spoken sentence, e.g. "Time is 14 o'clock 5 minutes".
    ''' </summary>
    Friend Shared Function SayTimeSentence_String(ByVal Sentence_String As String, ByVal Hour_String As String, ByVal SentenceHour_String As String, ByVal Minute_String As String, ByVal SentenceMinute_String As String) As String
        Return Sentence_String & " " & Hour_String & " " & SentenceHour_String & " " & Minute_String & " " & SentenceMinute_String
    End Function

    Friend Sub TimerAlarmClock_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerAlarmClock.Tick
        Dim Now_DateTime As Date = Now
        ' The timer ticks every 60 s from the start, not on the minute turn, so two ticks can fall
        ' in one minute: that minute sounds once.
        If Format(Now_DateTime, "yyyyMMddHHmm") = LastSayTime_String Then Exit Sub
        Dim Times_UInt16 As UInt16 = AlarmTimes_UInt16(Now_DateTime)
        If Times_UInt16 = 0 Then Exit Sub
        ' An alarm still sounding is left to finish.
        If ButtonStopalarmClock.Visible = True Then Exit Sub
        LastSayTime_String = Format(Now_DateTime, "yyyyMMddHHmm")
        SayHour_String = CStr(Now_DateTime.Hour)
        SayMinute_String = CStr(Now_DateTime.Minute)
        isToStopalarmClock_Boolean = False
        AlarmSayTimesLeft_UInt16 = Times_UInt16
        ' The stop button shows while the alarm sounds; the tray menu's alarm entry follows it.
        ButtonStopalarmClock.Visible = True
        ' It lies under the text-length label and the buttons below it until brought up.
        ButtonStopalarmClock.BringToFront()
        ' A reading in progress (StopOrPauseFromWhere_UInt16 1) waits for the alarm and goes on
        ' when it ends.
        isToRestoreSpeakingafterSayTime_Boolean = StopOrPauseFromWhere_UInt16 = 1
        If isToRestoreSpeakingafterSayTime_Boolean Then
            If Form1_TTS_Set.ver_UInt16 = 40 Then DirectSSv40_01.AudioPause() Else SpVoiceV5.Pause()
        End If
        RingAndSayTime()
    End Sub

    ''' <summary>
    ''' Rings the bell, then says the time sentence. SND_ASYNC_UInt32 is 0, so PlaySound returns
    ''' when the bell has played.
    ''' </summary>
    Private Sub RingAndSayTime()
        If sTime.MusicFile_String <> "" Then PlaySound(sTime.MusicFile_String, IntPtr.Zero, SND_FILENaME_UInt32 Or SND_ASYNC_UInt32)
        SaySentence(SayTimeSentence_String(sTime.SaySentence_String, SayHour_String, sTime.SaySentenceHour_String, SayMinute_String, sTime.SaySentenceMinute_String), False)
    End Sub

    ''' <summary>
    ''' Rings TestBellSoundFile_String and says TestSayTime_String at once (FormSetAlarmClock's
    ''' Test button).
    ''' </summary>
    Public Sub SayTimeTest()
        If TestBellSoundFile_String <> "" Then PlaySound(TestBellSoundFile_String, IntPtr.Zero, SND_FILENaME_UInt32 Or SND_ASYNC_UInt32)
        SaySentence(TestSayTime_String, True)
    End Sub

    ''' <summary>
    ''' Says the sentence with the current voice (Form1_TTS_Set): SAPI 5.1 through SpVoiceV5_SayTime,
    ''' SAPI 4.0 through DirectSSv40_SayTime, or DirectSSv40_SayTimeTest for the test.
    ''' </summary>
    Private Sub SaySentence(ByVal Sentence_String As String, ByVal isTest_Boolean As Boolean)
        If Form1_TTS_Set.ver_UInt16 = 40 And isTest_Boolean Then
            If DirectSSv40_SayTimeTest Is Nothing Then
                DirectSSv40_SayTimeTest = New ACTIVEVOICEPROJECTLib.DirectSSClass
                DirectSSv40_SayTimeTest.Initialized = 1
            End If
            SetSayTimeDirectSS(DirectSSv40_SayTimeTest)
            DirectSSv40_SayTimeTest.Speak(Sentence_String)
        ElseIf Form1_TTS_Set.ver_UInt16 = 40 Then
            If DirectSSv40_SayTime Is Nothing Then
                DirectSSv40_SayTime = New ACTIVEVOICEPROJECTLib.DirectSSClass
                DirectSSv40_SayTime.Initialized = 1
            End If
            SetSayTimeDirectSS(DirectSSv40_SayTime)
            DirectSSv40_SayTime.Speak(Sentence_String)
        Else
            If SpVoiceV5_SayTime Is Nothing Then SpVoiceV5_SayTime = New SpeechLib.SpVoiceClass
            SpVoiceV5_SayTime.Voice = SpVoiceV5_SayTime.GetVoices.Item(Form1_TTS_Set.id_UInt16)
            ' 5.1 rates run from -10 to 10, stored as (rate + 10) * 5.
            SpVoiceV5_SayTime.Rate = Form1_TTS_Set.rate_Integer \ 5 - 10
            SpVoiceV5_SayTime.Volume = Form1_TTS_Set.volume_Integer
            SpVoiceV5_SayTime.Speak(Sentence_String, SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync Or SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        End If
    End Sub

    ''' <summary>
    ''' For SAPI 4.0 rate_Integer is the engine's Speed and volume_Integer its VolumeLeft.
    ''' </summary>
    Private Sub SetSayTimeDirectSS(ByVal DirectSSv40 As ACTIVEVOICEPROJECTLib.DirectSS)
        DirectSSv40.Select(Form1_TTS_Set.id_UInt16)
        DirectSSv40.Speed = Form1_TTS_Set.rate_Integer
        DirectSSv40.VolumeLeft = Form1_TTS_Set.volume_Integer
        DirectSSv40.VolumeRight = Form1_TTS_Set.volume_Integer
    End Sub

    Private Sub SpVoiceV5_SayTime_EndStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles SpVoiceV5_SayTime.EndStream
        SayTimeEnd()
    End Sub

    Private Sub DirectSSv40_SayTime_AudioStop(ByVal hi As Integer, ByVal lo As Integer) Handles DirectSSv40_SayTime.AudioStop
        SayTimeEnd()
    End Sub

    ''' <summary>
    ''' The sentence has been said: the alarm sounds again while it has times left, else it ends
    ''' and the paused reading goes on. The test and a stopped alarm leave the stop button hidden
    ''' and end here.
    ''' </summary>
    Private Sub SayTimeEnd()
        If ButtonStopalarmClock.Visible = False Then Exit Sub
        AlarmSayTimesLeft_UInt16 = AlarmSayTimesLeft_UInt16 - 1
        If AlarmSayTimesLeft_UInt16 > 0 And isToStopalarmClock_Boolean = False Then
            RingAndSayTime()
            Exit Sub
        End If
        ButtonStopalarmClock.Visible = False
        RestoreSpeakingafterSayTime()
    End Sub

    Private Sub RestoreSpeakingafterSayTime()
        If isToRestoreSpeakingafterSayTime_Boolean = False Then Exit Sub
        isToRestoreSpeakingafterSayTime_Boolean = False
        If Form1_TTS_Set.ver_UInt16 = 40 Then DirectSSv40_01.AudioResume() Else SpVoiceV5.Resume()
    End Sub

    ''' <summary>
    ''' Stops the sounding alarm: cuts the sentence and lets a paused reading go on. FormTrayMenu
    ''' and MenuForm call it for their "Stop telling time" entry.
    ''' </summary>
    Public Sub ButtonStopalarmClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStopalarmClock.Click
        isToStopalarmClock_Boolean = True
        ButtonStopalarmClock.Visible = False
        ' Speaking nothing with purge cuts what SAPI 5.1 is saying; AudioReset does it for 4.0.
        If SpVoiceV5_SayTime IsNot Nothing Then SpVoiceV5_SayTime.Speak("", SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        If DirectSSv40_SayTime IsNot Nothing Then DirectSSv40_SayTime.AudioReset()
        RestoreSpeakingafterSayTime()
    End Sub

End Class
