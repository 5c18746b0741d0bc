Imports belnelor

' The alarm clock: when it sounds, what it says, its stop and its kept settings.
Public Class AlarmTests

    Private Shared Function NewAlarmSet() As Module1.sTimes
        Dim Set_sTimes As New Module1.sTimes
        Set_sTimes.SaySentence_String = "Time is"
        Set_sTimes.SaySentenceHour_String = "o'clock"
        Set_sTimes.SaySentenceMinute_String = "minutes"
        Set_sTimes.MusicFile_String = ""
        Set_sTimes.SayatIntervalMinutes_Long = 1
        Set_sTimes.SayatMinuteEveryDayTimes_UInt16 = 1
        Return Set_sTimes
    End Function

    ' A short bell: 0.2 s of a 440 Hz tone, 8 kHz 16-bit mono.
    Private Shared Function NewBellFile() As String
        ' The Guid in the name keeps each test run's bell in a file of its own in the shared temp
        ' folder.
        Dim File_String As String = Path.Combine(Path.GetTempPath(), "bell" & Guid.NewGuid.ToString("N") & ".wav")
        ' At 8000 samples a second, 1600 samples last 0.2 s and take 1600 × 2 = 3200 bytes of
        ' 16-bit data.
        Dim Samples_Integer As Integer = 1600
        Using Writer As New BinaryWriter(File.Create(File_String))
            Writer.Write(System.Text.Encoding.ASCII.GetBytes("RIFF"))
            ' The RIFF size counts everything after this field: the 36 bytes of "WAVE", the fmt
            ' chunk and the data header, plus the data, here 36 + 3200 = 3236.
            Writer.Write(36 + Samples_Integer * 2)
            Writer.Write(System.Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            ' The fmt chunk is 16 bytes long: format 1 (PCM), 1 channel, 8000 Hz, byte rate 8000 ×
            ' 2 = 16000, block align 2 and 16 bits a sample.
            Writer.Write(16)
            Writer.Write(CShort(1))
            Writer.Write(CShort(1))
            Writer.Write(8000)
            Writer.Write(16000)
            Writer.Write(CShort(2))
            Writer.Write(CShort(16))
            Writer.Write(System.Text.Encoding.ASCII.GetBytes("data"))
            Writer.Write(Samples_Integer * 2)
            For i As Integer = 0 To Samples_Integer - 1
                ' Sample i falls at i / 8000 s; an amplitude of 8000 stays well inside the 16-bit
                ' range of ±32767.
                Writer.Write(CShort(8000 * Math.Sin(2 * Math.PI * 440 * i / 8000)))
            Next
        End Using
        Return File_String
    End Function

    <Fact>
    Public Sub SoundsAtTheMinutesItsSettingsName()
        ' AlarmBegin_DateTime is the moment the interval setting counts its minutes from; it does
        ' not affect the hour, half or quarter cases that come first.
        sTime = NewAlarmSet()
        AlarmBegin_DateTime = New Date(2024, 5, 1, 9, 2, 30)
        ' With none of the isSay switches turned on, even a full hour does not sound.
        Assert.Equal(0US, MainForm.AlarmTimes_UInt16(New Date(2024, 5, 1, 10, 0, 0)))
        sTime.isSayEveryHour_Boolean = True
        ' Five seconds past the hour still counts as the hour, and one sounding is asked for.
        Assert.Equal(1US, MainForm.AlarmTimes_UInt16(New Date(2024, 5, 1, 10, 0, 5)))
        Assert.Equal(0US, MainForm.AlarmTimes_UInt16(New Date(2024, 5, 1, 10, 30, 5)))
        sTime.isSayEveryHalf_Boolean = True
        Assert.Equal(1US, MainForm.AlarmTimes_UInt16(New Date(2024, 5, 1, 10, 30, 5)))
        Assert.Equal(0US, MainForm.AlarmTimes_UInt16(New Date(2024, 5, 1, 10, 45, 5)))
        sTime.isSayEveryQuarter_Boolean = True
        Assert.Equal(1US, MainForm.AlarmTimes_UInt16(New Date(2024, 5, 1, 10, 45, 5)))
        ' A fresh record turns the hour, half and quarter switches off again, so only the
        ' minute-of-the-hour setting can decide the next two cases.
        sTime = NewAlarmSet()
        sTime.isSayatMinuteofEveryHour_Boolean = True
        sTime.SayatMinuteOfEveryHour_Integer = 7
        Assert.Equal(1US, MainForm.AlarmTimes_UInt16(New Date(2024, 5, 1, 13, 7, 59)))
        ' The whole minute 13:07 sounds, up to 13:07:59; 13:08:00 is already past it.
        Assert.Equal(0US, MainForm.AlarmTimes_UInt16(New Date(2024, 5, 1, 13, 8, 0)))
        ' Every 20 minutes, counted in minute turns from 9:02:30: 9:22 and 9:42 sound, 9:02 does not.
        sTime = NewAlarmSet()
        sTime.isSayatIntervalsOfSomeMinutes_Boolean = True
        sTime.SayatIntervalMinutes_Long = 20
        ' 9:02:50 is still the starting minute, zero minute turns in, so it does not sound.
        Assert.Equal(0US, MainForm.AlarmTimes_UInt16(New Date(2024, 5, 1, 9, 2, 50)))
        Assert.Equal(1US, MainForm.AlarmTimes_UInt16(New Date(2024, 5, 1, 9, 22, 0)))
        ' 9:32 is 30 minute turns after 9:02, which is not a multiple of 20.
        Assert.Equal(0US, MainForm.AlarmTimes_UInt16(New Date(2024, 5, 1, 9, 32, 0)))
        ' 9:42:59 is 40 turns in; the seconds within the minute do not matter.
        Assert.Equal(1US, MainForm.AlarmTimes_UInt16(New Date(2024, 5, 1, 9, 42, 59)))
        ' At 6:30 every day, three times.
        sTime = NewAlarmSet()
        sTime.isSayatTimeEveryDay_Boolean = True
        sTime.SayatHourEveryDay_Integer = 6
        sTime.SayatMinuteEveryDay_Integer = 30
        sTime.SayatMinuteEveryDayTimes_UInt16 = 3
        ' The result is the number of soundings wanted, here 3, not a yes or no.
        Assert.Equal(3US, MainForm.AlarmTimes_UInt16(New Date(2024, 5, 2, 6, 30, 10)))
        ' 18:30 is the same clock face twelve hours later; the daily time is matched on the
        ' 24-hour clock.
        Assert.Equal(0US, MainForm.AlarmTimes_UInt16(New Date(2024, 5, 2, 18, 30, 10)))
        ' The five parts are joined in the order given, with one space between each.
        Assert.Equal("Time is 6 o'clock 30 minutes", MainForm.SayTimeSentence_String("Time is", "6", "o'clock", "30", "minutes"))
    End Sub

    <Fact>
    Public Sub RingsAndSaysTheTimeThenStops()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        Dim Folder_String As String = MainFormTests.NewSoundFolder()
        sTime = NewAlarmSet()
        sTime.isSayatIntervalsOfSomeMinutes_Boolean = True
        sTime.MusicFile_String = NewBellFile()
        ' With the begin time one minute back and the interval of 1 minute from NewAlarmSet, the
        ' current minute is one turn in, so this tick sounds.
        AlarmBegin_DateTime = Now.AddMinutes(-1)
        ' Emptied so that no tick from an earlier test counts as having already sounded in this
        ' minute.
        LastSayTime_String = ""
        Form.TimerAlarmClock_Tick(Form.TimerAlarmClock, EventArgs.Empty)
        Assert.True(Form.ButtonStopAlarmClock.Visible)
        Assert.Equal(CStr(Now.Hour), SayHour_String)
        ' A second tick in the same minute does not sound again.
        Form.TimerAlarmClock_Tick(Form.TimerAlarmClock, EventArgs.Empty)
        ' The stop button hides once the alarm has finished, which marks the end of the bell and
        ' the sentence.
        MainFormTests.Pump(Function() Not Form.ButtonStopAlarmClock.Visible)
        Assert.False(Form.ButtonStopAlarmClock.Visible)
        ' The bell as it is, then the spoken sentence.
        Dim Files_String() As String = Directory.GetFiles(Folder_String, "*.wav").OrderBy(Function(f) f).ToArray()
        Assert.Equal(2, Files_String.Length)
        ' The first file is byte for byte the bell file, so the music file is played unchanged.
        Assert.Equal(File.ReadAllBytes(sTime.MusicFile_String), File.ReadAllBytes(Files_String(0)))
        ' The second file must be more than 10000 bytes, so the sentence was really spoken and is
        ' not just an empty WAV.
        Assert.True(New FileInfo(Files_String(1)).Length > 10000)

        ' Three times at this minute of the day, stopped after the first: the stop button goes and
        ' no more is said.
        Folder_String = MainFormTests.NewSoundFolder()
        sTime = NewAlarmSet()
        sTime.isSayatTimeEveryDay_Boolean = True
        ' The current hour and minute make the daily time match on this very tick.
        sTime.SayatHourEveryDay_Integer = Now.Hour
        sTime.SayatMinuteEveryDay_Integer = Now.Minute
        sTime.SayatMinuteEveryDayTimes_UInt16 = 3
        LastSayTime_String = ""
        Form.TimerAlarmClock_Tick(Form.TimerAlarmClock, EventArgs.Empty)
        Assert.True(Form.ButtonStopAlarmClock.Visible)
        ' Clicking the stop button hides it at once, without waiting for the sounding to end.
        Form.ButtonStopAlarmClock.PerformClick()
        Assert.False(Form.ButtonStopAlarmClock.Visible)
        ' The condition is never true, so Pump waits its full limit and gives the two remaining
        ' soundings time to appear if the stop had not held.
        MainFormTests.Pump(Function() False, 8)
        ' At most one file is allowed, since the first sounding may already have been written
        ' before the stop.
        Assert.True(Directory.GetFiles(Folder_String, "*.wav").Length <= 1)
        Assert.False(Form.ButtonStopAlarmClock.Visible)
    End Sub

    <Fact>
    Public Sub PausesAReadingAndResumesItAfter()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        MainFormTests.NewSoundFolder()
        ' The text is set to be read once.
        Form.NumericUpDownSpeakTimes.Value = 1
        Form.TextBox1.Text = "This is a rather long sentence that takes a few seconds to read aloud for the test."
        ' Nothing is selected before Speak is clicked.
        Form.TextBox1.Select(0, 0)
        Form.ButtonSpeak.PerformClick()
        sTime = NewAlarmSet()
        sTime.isSayatIntervalsOfSomeMinutes_Boolean = True
        AlarmBegin_DateTime = Now.AddMinutes(-1)
        LastSayTime_String = ""
        Form.TimerAlarmClock_Tick(Form.TimerAlarmClock, EventArgs.Empty)
        Assert.True(Form.ButtonStopAlarmClock.Visible)
        MainFormTests.Pump(Function() Not Form.ButtonStopAlarmClock.Visible)
        ' The reading is still on after the alarm and ends by itself.
        Assert.Equal(1, Form.SpeakState_UInt16)
        MainFormTests.Pump(Function() Form.SpeakState_UInt16 = 0, 60)
        Assert.Equal(0, Form.SpeakState_UInt16)
    End Sub

    <Fact>
    Public Sub SettingsAreKeptForTheNextStart()
        sTime = NewAlarmSet()
        sTime.isSayEveryHalf_Boolean = True
        sTime.isSayatTimeEveryDay_Boolean = True
        sTime.SayatHourEveryDay_Integer = 21
        sTime.SayatMinuteEveryDay_Integer = 45
        sTime.SayatMinuteEveryDayTimes_UInt16 = 4
        sTime.SayatIntervalMinutes_Long = 90
        sTime.MusicFile_String = "/tmp/bell.wav"
        ' The settings are saved and then loaded into an empty record; the record must come back
        ' equal in every field, including the music file path and the 90-minute interval.
        MainForm.SaveAlarmClockSet()
        Dim Kept_sTimes As Module1.sTimes = sTime
        sTime = New Module1.sTimes
        MainForm.LoadAlarmClockSet()
        Assert.Equal(Kept_sTimes, sTime)
        ' Deleting the key makes the next load behave as a first start with no kept settings.
        Registry.CurrentUser.DeleteSubKey("Software\GalteZo\SetalarmClock")
        ' A first start sets no alarm and takes the sentence from the interface language.
        sTime = New Module1.sTimes
        MainForm.LoadAlarmClockSet()
        Assert.Equal(0US, MainForm.AlarmTimes_UInt16(Now))
        ' The default sentence is the one at index Time_is_Integer of the interface-language table
        ' z.
        Assert.Equal(z(Time_is_Integer), sTime.SaySentence_String)
        Assert.Equal(FormSetAlarmClock_TextBoxSaySentenceHour_Text_Str, sTime.SaySentenceHour_String)
    End Sub
End Class
