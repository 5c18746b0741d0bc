Partial Public Class MainForm

    ''' <summary>
    ''' Raised when SaveTextAsSoundFile has finished its file, or has been stopped (the file is then
    ''' deleted). FormBatchText2Sound starts its next file from here.
    ''' </summary>
    Public Event SoundFileSaved(ByVal SoundFile_String As String, ByVal isStopped_Boolean As Boolean)

    Private m_Writer As MP3MMedia.Mp3Writer
    Private ButtonConvertText_String As String
    ''' <summary>
    ''' True when the conversion was started by this window's Convert commands, which show the
    ''' result in PlayConvertedFile; False when another window called SaveTextAsSoundFile.
    ''' </summary>
    Private isConvertText_Boolean As Boolean

    Private Sub ButtonConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConvert.Click, MainForm_MenuStrip1_File_Convert.Click
        ' While converting, the button reads "Stop Conversion".
        If TimerMonitortWavfile.Enabled Then
            StopConvert()
            Exit Sub
        End If
        ConvertText(TextBox1.Text)
    End Sub

    Private Sub ConvertSelectedText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_File_ConvertSelectedText.Click, ToolStripMenuItem_ConvertSelectedText.Click
        ConvertText(TextBox1.SelectedText)
    End Sub

    Private Sub ConvertParagraphCircularly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_File_Open_ConvertParagraphCircularly.Click, ToolStripMenuItem_ConvertParagraphCircularly.Click
        If NumericUpDownSpeakTimes.Value < 2 Then
            MessageBox.Show(z(Convert_text_to_MP3_or_WAV_file_in_accordance_with_Integer), MyApp.Msg_BoxTitle_String, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ConvertText(GetParagraphCircularlyText(TextBox1.Text, NumericUpDownSpeakTimes.Value))
    End Sub

    Private Sub MainForm_MenuStrip1_File_Wav2Mp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_File_Wav2Mp3.Click
        WavToMp3.Show()
    End Sub

    ''' <summary>
    ''' Each non-empty paragraph (line) of the text, Times_Integer times in a row, in order.
    ''' </summary>
    Public Function GetParagraphCircularlyText(ByVal Text_String As String, ByVal Times_Integer As Integer) As String
        Dim Paragraphs_String As New System.Text.StringBuilder
        For Each Paragraph_String As String In Split(Text_String.Replace(vbCr, ""), vbLf)
            If Paragraph_String.Trim() <> "" Then
                For i As Integer = 1 To Times_Integer
                    Paragraphs_String.Append(Paragraph_String & vbCrLf)
                Next
            End If
        Next
        Return Paragraphs_String.ToString()
    End Function

    ''' <summary>
    ''' Asks for the target file in the Save As dialog (MP3 or WAV, bit rate) and converts the text.
    ''' </summary>
    Private Sub ConvertText(ByVal Text_String As String)
        If TimerMonitortWavfile.Enabled Then
            Exit Sub
        End If
        If Text_String.Trim() = "" Then
            MessageBox.Show(z(Text_can_not_be_converted_to_an_audio_file_Integer), MyApp.Msg_BoxTitle_String, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Text_String.Length > LimitedMaxLength_Int Then
            MessageBox.Show(z(Text_is_too_long_to_convert_Integer), MyApp.Msg_BoxTitle_String, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If MainControlsSet.SavePath_String = "" Then
            MainControlsSet.SavePath_String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        End If
        Dim SaveAs_Dialog As New DialogClass.SaveAs
        SaveAs_Dialog.SaveAsTitle_Str = z(Convert_text_to_MP3_or_WAV_file_Integer)
        SaveAs_Dialog.SaveAsEncodingText_Str = DialogClass_SaveAs_Encoding_Text_Str
        SaveAs_Dialog.SaveAsMp3BitRateText_Str = DialogClass_SaveAs_Mp3BitRate_Text_Str
        SaveAs_Dialog.Filter = "MP3 (*.mp3)|*.mp3|WAV (*.wav)|*.wav"
        SaveAs_Dialog.FilterIndex = MainControlsSet.SaveFileExt_Integer
        SaveAs_Dialog.lpstrInitialDir = MainControlsSet.SavePath_String
        ' Proposes a name made of the date and time, with the extension of the type used last.
        If MainControlsSet.SaveFileExt_Integer = 2 Then
            SaveAs_Dialog.DefaultExt = "wav"
        Else
            SaveAs_Dialog.DefaultExt = "mp3"
        End If
        SaveAs_Dialog.FileName = IO.Path.Combine(MainControlsSet.SavePath_String, GetaUniqueStr() & "." & SaveAs_Dialog.DefaultExt)
        SaveAs_Dialog.Mp3BitRate_UInt16 = MainControlsSet.Mp3BitRate_UInt16
        SaveAs_Dialog.RadioIndexMp3TextEncodingType_UInt16 = MainControlsSet.RadioIndexMp3TextEncodingType_UInt16
        If SaveAs_Dialog.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If
        MainControlsSet.SaveFileExt_Integer = SaveAs_Dialog.FilterIndex
        MainControlsSet.SavePath_String = IO.Path.GetDirectoryName(SaveAs_Dialog.FileName)
        MainControlsSet.Mp3BitRate_UInt16 = SaveAs_Dialog.Mp3BitRate_UInt16
        MainControlsSet.RadioIndexMp3TextEncodingType_UInt16 = SaveAs_Dialog.RadioIndexMp3TextEncodingType_UInt16

        If Not SaveTextAsSoundFile(Text_String, SaveAs_Dialog.FileName) Then
            MessageBox.Show(z(TTS4_failed_to_create_the_audio_file_Integer), MyApp.Msg_BoxTitle_String, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        isConvertText_Boolean = True
        ButtonConvertText_String = ButtonConvert.Text
        ButtonConvert.Text = z(Stop_Conversion_Integer)
    End Sub

    ''' <summary>
    ''' Starts writing the speech of the text, in the current voice, volume and rate, into
    ''' SoundFile_String: a name ending in ".wav" gets a WAV file, any other an MP3 file at
    ''' MainControlsSet.Mp3BitRate_UInt16 kbps (encoded from a temporary WAV file). Returns at once;
    ''' ProgressBar and LabelElapsedTime follow the work, and SoundFileSaved is raised at the end.
    ''' Returns False, and starts nothing, for a SAPI 4.0 voice: those write files through a
    ''' helper program that is not here.
    ''' </summary>
    Public Function SaveTextAsSoundFile(ByVal Text_String As String, ByVal SoundFile_String As String) As Boolean
        If Form1_TTS_Set.ver_UInt16 = 40 Then
            Return False
        End If
        ' A voice of its own, so reading aloud meanwhile does not reach the file.
        SPVoicev51_01 = New SpeechLib.SpVoice
        SPVoicev51_01.Voice = SPVoicev51_01.GetVoices.Item(Form1_TTS_Set.id_UInt16)
        SPVoicev51_01.Rate = Form1_TTS_Set.rate_Integer \ 5 - 10
        SPVoicev51_01.Volume = Form1_TTS_Set.volume_Integer

        T2FTextStr_String = Text_String
        T2FTextLen_Integer = Text_String.Length
        If LCase(IO.Path.GetExtension(SoundFile_String)) = ".wav" Then
            OutputFileType_Integer = 2
            WavFile_String = SoundFile_String
        Else
            OutputFileType_Integer = 1
            MP3File_String = SoundFile_String
            WavFile_String = IO.Path.GetTempFileName()
        End If
        EstimateWaveSize_Int64 = CLng(T2FTextLen_Integer) * GetWavTextRatio(Form1_TTS_Set.name_String & " (TTS5.1)")

        SpFileStreamV5 = New SpeechLib.SpFileStream
        SpFileStreamV5.Format.Type = SpeechLib.SpeechAudioFormatType.SAFT22kHz16BitMono
        SpFileStreamV5.Open(WavFile_String, SpeechLib.SpeechStreamFileMode.SSFMCreateForWrite, False)
        SPVoicev51_01.AudioOutputStream = SpFileStreamV5

        isConvertText_Boolean = False
        isToStopConvert = False
        isConvertingToWaV = True
        ConvertStartTime_Date = Now
        ProgressBar.Value = 0
        LabelElapsedTime.Text = GetTimeStr(0)
        SPVoicev51_01.Speak(Text_String, SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync)
        TimerMonitortWavfileSize.Enabled = True
        TimerMonitortWavfile.Enabled = True
        Return True
    End Function

    ''' <summary>
    ''' Stops the running conversion; the partly written file is deleted.
    ''' </summary>
    Public Sub StopConvert()
        isToStopConvert = True
        If isConvertingToWaV Then
            SPVoicev51_01.Speak("", SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
            isConvertingToWaV = False
        End If
    End Sub

    Private Sub SPVoicev51_01_EndStream() Handles SPVoicev51_01.EndStream
        isConvertingToWaV = False
    End Sub

    ''' <summary>
    ''' The progress bar follows the growing WAV file against its estimated size.
    ''' </summary>
    Private Sub TimerMonitortWavfileSize_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMonitortWavfileSize.Tick
        LabelElapsedTime.Text = GetTimeStr(DateDiff(DateInterval.Second, ConvertStartTime_Date, Now))
        ' The estimate is 0 where the ratio table has no point for the rate (0).
        If isConvertingToWaV And EstimateWaveSize_Int64 > 0 Then
            WavingFileSize_Int64 = myGetFileSize(WavFile_String)
            ProgressBarValue_Integer = Math.Min(99, WavingFileSize_Int64 * 100 \ EstimateWaveSize_Int64)
            ProgressBar.Value = ProgressBarValue_Integer
        End If
    End Sub

    ''' <summary>
    ''' Waits for the voice to finish the WAV file; for MP3, then compresses it a part on each tick.
    ''' </summary>
    Private Sub TimerMonitortWavfile_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMonitortWavfile.Tick
        If isConvertingToWaV Then
            Exit Sub
        End If
        If InStr_WaveStream Is Nothing Then
            SpFileStreamV5.Close()
            If isToStopConvert Or OutputFileType_Integer = 2 Then
                EndConvert()
                Exit Sub
            End If
            InStr_WaveStream = New WaveLib.WaveStream(WavFile_String)
            m_Config = New MP3MMedia.Mp3WriterConfig(InStr_WaveStream.Format, MainControlsSet.Mp3BitRate_UInt16)
            If Mp3Tag_WriteTag_Boolean Then
                AddMp3ID3TagHead(MP3File_String, Mp3Tag_Title_String, Mp3Tag_Artists_String, Mp3Tag_Year_String)
                m_Writer = New MP3MMedia.Mp3Writer(New IO.FileStream(MP3File_String, IO.FileMode.Append), m_Config)
            Else
                m_Writer = New MP3MMedia.Mp3Writer(New IO.FileStream(MP3File_String, IO.FileMode.Create), m_Config)
            End If
            total_Long = InStr_WaveStream.Length
            read_Long = 0
        End If

        Dim Buffer_Byte(1048575) As Byte
        actual_Long = InStr_WaveStream.Read(Buffer_Byte, 0, Buffer_Byte.Length)
        If actual_Long > 0 And Not isToStopConvert Then
            m_Writer.Write(Buffer_Byte, 0, actual_Long)
            read_Long = read_Long + actual_Long
            ProgressBar.Value = read_Long * 100 \ total_Long
            Exit Sub
        End If
        m_Writer.Close()
        InStr_WaveStream.Close()
        InStr_WaveStream = Nothing
        If isToStopConvert Then
            IO.File.Delete(MP3File_String)
        ElseIf Mp3Tag_WriteTag_Boolean Then
            addMp3ID3TagEnd(MP3File_String, Mp3Tag_Title_String, Mp3Tag_Artists_String, Mp3Tag_Year_String)
        End If
        EndConvert()
    End Sub

    Private Sub EndConvert()
        TimerMonitortWavfile.Enabled = False
        TimerMonitortWavfileSize.Enabled = False
        LabelElapsedTime.Text = GetTimeStr(DateDiff(DateInterval.Second, ConvertStartTime_Date, Now))
        ProgressBar.Value = 0
        ' The temporary WAV file of an MP3, or the unfinished WAV file.
        If isToStopConvert Or OutputFileType_Integer = 1 Then
            IO.File.Delete(WavFile_String)
        End If
        If isConvertText_Boolean Then
            ButtonConvert.Text = ButtonConvertText_String
            If isToStopConvert Then
                MessageBox.Show(z(User_has_stopped_the_conversion_Integer), MyApp.Msg_BoxTitle_String, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' A new window, so the file and size shown are those of this conversion.
                PlayConvertedFile.Close()
                PlayConvertedFile.Show()
                AfterReadingOrConversion()
            End If
        End If
        If OutputFileType_Integer = 1 Then
            RaiseEvent SoundFileSaved(MP3File_String, isToStopConvert)
        Else
            RaiseEvent SoundFileSaved(WavFile_String, isToStopConvert)
        End If
    End Sub

End Class
