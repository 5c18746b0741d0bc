''' <summary>
''' Lets the user view, test and apply the spoken-time alarm settings held in the shared sTime
''' structure. Load copies sTime into the controls, and Save checks the bell file before copying the
''' controls back, restarting the interval start time and calling MainForm.SaveAlarmClockSet. Test
''' takes the unsaved form texts and the current time, puts them in the shared
''' TestBellSoundFile_String and TestSayTime_String, and lets MainForm.SayTimeTest play them.
''' Closing saves nothing, so edits since the last Save are dropped. Language splits one localized
''' text around a marker number to caption a check box and the label after it.
''' </summary>
Public Class FormSetAlarmClock
    ''' <summary>
    ''' Only captions are set here. The values follow.
    ''' </summary>
    Private Sub FormSetAlarmClock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Language()
        ' The controls show the settings in force: those MainForm loaded at start or Save applied
        ' last.
        CheckBoxIsSayEveryQuarter.Checked = sTime.isSayEveryQuarter_Boolean
        CheckBoxIsSayEveryHalf.Checked = sTime.isSayEveryHalf_Boolean
        CheckBoxIsSayEveryHour.Checked = sTime.isSayEveryHour_Boolean
        CheckBoxIsSayatIntervalsOfSomeMinutes.Checked = sTime.isSayatIntervalsOfSomeMinutes_Boolean
        ' A stored value outside the box's Minimum to Maximum range throws here, and the remaining
        ' controls are not filled.
        NumericUpDownSayatIntervalMinutes.Value = sTime.SayatIntervalMinutes_Long
        CheckBoxIsSayatMinuteofEveryHour.Checked = sTime.isSayatMinuteofEveryHour_Boolean
        NumericUpDownSayatMinuteOfEveryHour.Value = sTime.SayatMinuteOfEveryHour_Integer
        CheckBoxIsSayatTimeEveryDay.Checked = sTime.isSayatTimeEveryDay_Boolean
        NumericUpDownSayatHourEveryDay.Value = sTime.SayatHourEveryDay_Integer
        NumericUpDownSayatMinuteEveryDay.Value = sTime.SayatMinuteEveryDay_Integer
        NumericUpDownSayatMinuteEveryDayTimes.Value = sTime.SayatMinuteEveryDayTimes_UInt16
        TextBoxSaySentence.Text = sTime.SaySentence_String
        TextBoxSaySentenceHour.Text = sTime.SaySentenceHour_String
        TextBoxSaySentenceMinute.Text = sTime.SaySentenceMinute_String
        TextBoxMusicFile.Text = sTime.MusicFile_String
    End Sub

    ''' <summary>
    ''' The chosen path is only shown here. Test and Save check that it exists.
    ''' </summary>
    Private Sub ButtonSelectBellFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelectBellFile.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TextBoxMusicFile.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' An empty ring file means no bell; a named one must exist, else the user is told and False
    ''' comes back.
    ''' </summary>
    Private Function isBellFileFound_Boolean() As Boolean
        ' The condition uses And, not AndAlso, so File.Exists also runs on an empty text. It
        ' returns False there, and the empty case still passes as no bell.
        If TextBoxMusicFile.Text <> "" And Not System.IO.File.Exists(TextBoxMusicFile.Text) Then
            MessageBox.Show(z(Ring_file_does_not_exist_Integer), MyApp.Msg_BoxTitle_String)
            Return False
        End If
        Return True
    End Function

    Private Sub ButtonTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTest.Click
        If Not isBellFileFound_Boolean() Then Exit Sub
        ' The test uses the texts as they stand in the form, saved or not, with the time of now.
        TestBellSoundFile_String = TextBoxMusicFile.Text
        ' Hour and minute pass unpadded, so 9:05 gives "9" and "5".
        TestSayTime_String = MainForm.SayTimeSentence_String(TextBoxSaySentence.Text, CStr(Now.Hour), TextBoxSaySentenceHour.Text, CStr(Now.Minute), TextBoxSaySentenceMinute.Text)
        ' SayTimeTest runs after both shared test fields are set.
        MainForm.SayTimeTest()
    End Sub

    ''' <summary>
    ''' If the bell file is missing, no field is changed. Otherwise all fields are taken from the
    ''' controls at once.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        If Not isBellFileFound_Boolean() Then Exit Sub
        sTime.isSayEveryQuarter_Boolean = CheckBoxIsSayEveryQuarter.Checked
        sTime.isSayEveryHalf_Boolean = CheckBoxIsSayEveryHalf.Checked
        sTime.isSayEveryHour_Boolean = CheckBoxIsSayEveryHour.Checked
        sTime.isSayatIntervalsOfSomeMinutes_Boolean = CheckBoxIsSayatIntervalsOfSomeMinutes.Checked
        ' The Decimal from each box narrows implicitly into the field's type.
        sTime.SayatIntervalMinutes_Long = NumericUpDownSayatIntervalMinutes.Value
        sTime.isSayatMinuteofEveryHour_Boolean = CheckBoxIsSayatMinuteofEveryHour.Checked
        sTime.SayatMinuteOfEveryHour_Integer = NumericUpDownSayatMinuteOfEveryHour.Value
        sTime.isSayatTimeEveryDay_Boolean = CheckBoxIsSayatTimeEveryDay.Checked
        sTime.SayatHourEveryDay_Integer = NumericUpDownSayatHourEveryDay.Value
        sTime.SayatMinuteEveryDay_Integer = NumericUpDownSayatMinuteEveryDay.Value
        sTime.SayatMinuteEveryDayTimes_UInt16 = NumericUpDownSayatMinuteEveryDayTimes.Value
        sTime.SaySentence_String = TextBoxSaySentence.Text
        sTime.SaySentenceHour_String = TextBoxSaySentenceHour.Text
        sTime.SaySentenceMinute_String = TextBoxSaySentenceMinute.Text
        sTime.MusicFile_String = TextBoxMusicFile.Text
        ' The intervals of N minutes count from now.
        AlarmBegin_DateTime = Now
        ' Runs only after every sTime field and the start time are set.
        MainForm.SaveAlarmClockSet()
    End Sub

    ''' <summary>
    ''' Closes without saving. The next Load shows sTime as last applied.
    ''' </summary>
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Language()
        Me.Text = z(Set_Alarm_Clock_Integer)
        Label1Basic.Text = z(Basic_Settings_Integer)
        CheckBoxIsSayEveryQuarter.Text = z(V_15_minutes_Integer)
        CheckBoxIsSayEveryHalf.Text = z(V_30_minutes_Integer)
        CheckBoxIsSayEveryHour.Text = z(V_60_minutes_Integer)
        LabelAdvanced.Text = z(Advanced_settings_Integer)
        ' The interval text holds the number 19700724 where the minutes box stands: the words
        ' before it go on the check box, the words after it on the label behind the box.
        Dim Interval_String() As String = Split(z(Read_aloud_at_intervals_of_19700724_minutes_Integer), "19700724")
        ' If the text lacks the marker, Split gives one piece and UBound is 0, so both controls
        ' show the whole text.
        CheckBoxIsSayatIntervalsOfSomeMinutes.Text = Trim(Interval_String(0))
        LabelEveryMinute.Text = Trim(Interval_String(UBound(Interval_String)))
        CheckBoxIsSayatMinuteofEveryHour.Text = z(Every_hour_read_aloud_at_the_time_Integer)
        CheckBoxIsSayatTimeEveryDay.Text = z(Every_day_read_aloud_at_the_time_Integer)
        LabelTimes.Text = z(times_Integer)
        LabelAlarmSentence.Text = z(Read_aloud_sentence_Integer) & ":"
        LabelSoundFile.Text = z(Ring_Integer) & ":"
        ButtonSelectBellFile.Text = "(&B)" & z(Ring_file_Integer)
        ToolTip1.SetToolTip(ButtonSelectBellFile, z(Select_a_short_wav_file_if_you_like_Integer))
        ToolTip1.SetToolTip(TextBoxMusicFile, z(Select_a_short_wav_file_if_you_like_Integer))
        ButtonTest.Text = "(&T)" & z(Test_sentence_Integer)
        ButtonSave.Text = "(&S)" & z(Apply_all_settings_Integer)
        ToolTip1.SetToolTip(ButtonSave, z(Apply_all_settings_Integer))
        ButtonClose.Text = "(&C)" & z(Close_Integer)
        ToolTip1.SetToolTip(ButtonClose, z(Close_this_window_Integer))
    End Sub

End Class
