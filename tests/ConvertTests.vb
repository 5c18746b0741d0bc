' Converting text to WAV or MP3 and a WAV file to MP3.
Public Class ConvertTests

    Private Shared Function NewFolder() As String
        Dim Folder_String As String = Path.Combine(Path.GetTempPath(), "convert" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder_String)
        Return Folder_String
    End Function

    ' The main window with the SAPI 5.1 voice eSpeak-EN at normal rate and full volume; returns
    ' the espeak-ng voice it speaks with.
    Private Shared Function ShownMainFormWithVoice(ByRef Form As MainForm) As String
        Form = MainFormTests.ShownMainForm()
        ' A user clicks in the main window first: the Save As dialog belongs to the active window.
        Form.Activate()
        ' Pump waits up to 10 until a form is active.
        MainFormTests.Pump(Function() System.Windows.Forms.Form.ActiveForm IsNot Nothing, 10)
        Dim Voices As SpeechLib.ISpeechObjectTokens = New SpeechLib.SpVoice().GetVoices()
        For i As Integer = 0 To Voices.Count - 1
            If Voices.Item(i).GetDescription() = "eSpeak-EN" Then Form1_TTS_Set.id_UInt16 = i
        Next
        Form1_TTS_Set.name_String = "eSpeak-EN"
        Form1_TTS_Set.ver_UInt16 = 51
        Form1_TTS_Set.rate_Integer = 50
        Form1_TTS_Set.volume_Integer = 100
        ' The SAPI token Id of the chosen voice is returned, and the tests pass it to espeak-ng as
        ' its -v voice.
        Return Voices.Item(Form1_TTS_Set.id_UInt16).Id
    End Function

    ' Runs SaveTextAsSoundFile to its end; returns whether it was stopped.
    Private Shared Function SaveText(ByVal Form As MainForm, ByVal Text_String As String, ByVal File_String As String) As Boolean
        Dim Ended_Boolean As Boolean = False
        Dim Stopped_Boolean As Boolean = False
        ' The handler records the end of the save and whether it was stopped.
        Dim Ended As MainForm.SoundFileSavedEventHandler = Sub(Saved_String, isStopped_Boolean)
                                                               Ended_Boolean = True
                                                               Stopped_Boolean = isStopped_Boolean
                                                           End Sub
        ' The handler is attached before the save starts, so an early end is not missed.
        AddHandler Form.SoundFileSaved, Ended
        ' True means the save was started; its end arrives later through SoundFileSaved.
        Assert.True(Form.SaveTextAsSoundFile(Text_String, File_String))
        MainFormTests.Pump(Function() Ended_Boolean, 60)
        ' Removed so that later saves in the same test do not write to these locals.
        RemoveHandler Form.SoundFileSaved, Ended
        Assert.True(Ended_Boolean)
        Return Stopped_Boolean
    End Function

    Private Shared Function WavData(ByVal File_String As String) As Byte()
        Dim Wave As New WaveLib.WaveStream(File_String)
        Dim Data_Byte(CInt(Wave.Length) - 1) As Byte
        Wave.Read(Data_Byte, 0, Data_Byte.Length)
        Wave.Close()
        Return Data_Byte
    End Function

    Private Shared Sub Run(ByVal Program_String As String, ByVal Arguments_String As String)
        Dim Run_Process As Process = Process.Start(New ProcessStartInfo(Program_String, Arguments_String) With {.UseShellExecute = False})
        Run_Process.WaitForExit()
        ' A nonzero exit code from the tool fails the test.
        Assert.Equal(0, Run_Process.ExitCode)
    End Sub

    ' Samples of an MP3 as lame decodes it.
    Private Shared Function Mp3Samples(ByVal Mp3_String As String, ByVal Channels_Integer As Integer) As Long
        ' lame writes the decoded WAV next to the MP3, with ".wav" added to the name.
        Run("lame", "--quiet --decode """ & Mp3_String & """ """ & Mp3_String & ".wav""")
        ' The data size divided by 2 bytes × channels gives sample frames: a stereo 3.5 s tone of
        ' 308700 bytes gives 77175.
        Return New WaveLib.WaveStream(Mp3_String & ".wav").Length \ (2 * Channels_Integer)
    End Function

    ' Closes the program's message boxes as a user would, keeping their texts.
    Private Shared Function CloseMessages(ByVal Texts_List As List(Of String)) As Timer
        ' The timer starts at once because Enabled is True, and it keeps ticking until the caller
        ' disposes it.
        Dim CloseMessage_Timer As New Timer With {.Interval = 200, .Enabled = True}
        AddHandler CloseMessage_Timer.Tick, Sub()
                                                For Each Open_Form As Form In Application.OpenForms
                                                    ' Only modal windows carrying the program's message
                                                    ' box title are closed; their text is read from the
                                                    ' private field msgbox_text.
                                                    If Open_Form.Modal And Open_Form.Text = MyApp.Msg_BoxTitle_String Then
                                                        Texts_List.Add(Open_Form.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Open_Form))
                                                        Open_Form.Close()
                                                        ' One box is closed each tick, and the loop stops
                                                        ' there because closing a form changes
                                                        ' Application.OpenForms.
                                                        Exit For
                                                    End If
                                                Next
                                            End Sub
        Return CloseMessage_Timer
    End Function

    ' A 16-bit WAV file of a 440 Hz tone, Seconds_Single long.
    Private Shared Function NewToneWav(ByVal File_String As String, ByVal Channels_Integer As Integer, ByVal Seconds_Single As Single) As String
        ' At 22050 Hz, 3.5 s gives CInt(77175.0) = 77175 samples a channel.
        Dim Samples_Integer As Integer = CInt(22050 * Seconds_Single)
        Using Writer As New BinaryWriter(File.Create(File_String))
            Writer.Write(System.Text.Encoding.ASCII.GetBytes("RIFF"))
            ' The RIFF size is the 36 header bytes after it plus the data, with 2 bytes a sample a
            ' channel.
            Writer.Write(36 + Samples_Integer * 2 * Channels_Integer)
            Writer.Write(System.Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            Writer.Write(16)
            Writer.Write(CShort(1))
            Writer.Write(CShort(Channels_Integer))
            Writer.Write(22050)
            ' Byte rate is 22050 × 2 × channels and block align is 2 × channels, so stereo gives
            ' 88200 and 4.
            Writer.Write(22050 * 2 * Channels_Integer)
            Writer.Write(CShort(2 * Channels_Integer))
            Writer.Write(CShort(16))
            Writer.Write(System.Text.Encoding.ASCII.GetBytes("data"))
            Writer.Write(Samples_Integer * 2 * Channels_Integer)
            For i As Integer = 0 To Samples_Integer - 1
                For c As Integer = 1 To Channels_Integer
                    ' Channel c plays 440 × c Hz, 440 Hz on the first channel and 880 Hz on the
                    ' second, so the two stereo channels differ.
                    Writer.Write(CShort(8000 * Math.Sin(2 * Math.PI * 440 * c * i / 22050)))
                Next
            Next
        End Using
        Return File_String
    End Function

    <Fact>
    Public Sub ConvertsTextToWavAndMp3()
        Dim Form As MainForm = Nothing
        Dim Voice_String As String = ShownMainFormWithVoice(Form)
        Dim Folder_String As String = NewFolder()
        Dim Text_String As String = "Hello there. This is the second sentence."
        ' False means the save ended without being stopped.
        Assert.False(SaveText(Form, Text_String, Path.Combine(Folder_String, "a.wav")))
        Run("espeak-ng", "-v " & Voice_String & " -w """ & Path.Combine(Folder_String, "espeak.wav") & """ """ & Text_String & """")
        ' The sound data must equal what espeak-ng writes for the same voice and text.
        Assert.Equal(WavData(Path.Combine(Folder_String, "espeak.wav")), WavData(Path.Combine(Folder_String, "a.wav")))
        ' MP3 at 64 kbps: as long as the WAV within a frame (576 samples at 22 kHz); no WAV is left.
        MainControlsSet.Mp3BitRate_UInt16 = 64
        ' The WAV is mono 16-bit, so its byte count divided by 2 is its sample count.
        Assert.False(SaveText(Form, Text_String, Path.Combine(Folder_String, "a.mp3")))
        Assert.InRange(Mp3Samples(Path.Combine(Folder_String, "a.mp3"), 1), WavData(Path.Combine(Folder_String, "a.wav")).Length \ 2 - 576, WavData(Path.Combine(Folder_String, "a.wav")).Length \ 2 + 576)
        ' The intermediate WAV that WavFile_String names is removed after the MP3 is made.
        Assert.False(File.Exists(WavFile_String))
        ' A SAPI 4.0 voice has no helper program to write files: nothing is started.
        Form1_TTS_Set.ver_UInt16 = 40
        ' SaveTextAsSoundFile returns False, and ver_UInt16 is set back to 51 before the check for
        ' the file.
        Assert.False(Form.SaveTextAsSoundFile(Text_String, Path.Combine(Folder_String, "b.wav")))
        Form1_TTS_Set.ver_UInt16 = 51
        Assert.False(File.Exists(Path.Combine(Folder_String, "b.wav")))
    End Sub

    <Fact>
    Public Sub ConvertSelectedTextHoldsOnlyTheSelectionAndShowsIt()
        Dim Form As MainForm = Nothing
        Dim Voice_String As String = ShownMainFormWithVoice(Form)
        Dim Folder_String As String = NewFolder()
        MainControlsSet.SavePath_String = Folder_String
        MainControlsSet.SaveFileExt_Integer = 2
        Form.TextBox1.Text = "Hello there. Good day to you."
        ' Characters 13 to 28 are "Good day to you.": "Hello there. " takes the first 13
        ' characters, and the 16 that follow are the second sentence.
        Form.TextBox1.Select(13, 16)
        Form.ToolStripMenuItem_ConvertSelectedText.PerformClick()
        ' While the conversion runs, the Convert button reads as the stop-conversion text; once it
        ' ends, it reads "(&C)" and the convert text again.
        Assert.Equal(z(Stop_Conversion_Integer), Form.ButtonConvert.Text)
        MainFormTests.Pump(Function() MainFormTests.Forms.PlayConvertedFile.Visible, 60)
        Assert.Equal("(&C)" & z(Convert_Integer), Form.ButtonConvert.Text)
        Assert.Equal(Folder_String, Path.GetDirectoryName(WavFile_String))
        Assert.Equal(WavFile_String, MainFormTests.Forms.PlayConvertedFile.LabelFile.Text)
        ' The size is shown in whole KB through CLng: a file of 52224 bytes shows "51 KB".
        Assert.Equal(CLng(myGetFileSize(WavFile_String) / 1024) & " KB", MainFormTests.Forms.PlayConvertedFile.LabelFileSize2.Text)
        Run("espeak-ng", "-v " & Voice_String & " -w """ & Path.Combine(Folder_String, "espeak.wav") & """ ""Good day to you.""")
        Assert.Equal(WavData(Path.Combine(Folder_String, "espeak.wav")), WavData(WavFile_String))
        MainFormTests.Forms.PlayConvertedFile.Close()
    End Sub

    <Fact>
    Public Sub ConvertsEachParagraphNTimesInOrder()
        Dim Form As MainForm = Nothing
        ShownMainFormWithVoice(Form)
        ' The empty line between paragraphs is dropped; each paragraph is repeated twice, each
        ' copy ending in CrLf.
        Assert.Equal("One." & vbCrLf & "One." & vbCrLf & "Two." & vbCrLf & "Two." & vbCrLf, Form.GetParagraphCircularlyText("One." & vbCrLf & vbCrLf & "Two.", 2))
        ' Repeat times must be more than 1; an empty text converts nothing. Each says so.
        Dim Texts_List As New List(Of String)
        Dim CloseMessage_Timer As Timer = CloseMessages(Texts_List)
        Form.TextBox1.Text = "One."
        ' A repeat count of 1 makes the paragraph-repeat menu item show its message instead of
        ' converting.
        Form.NumericUpDownSpeakTimes.Value = 1
        Form.ToolStripMenuItem_ConvertParagraphCircularly.PerformClick()
        ' Text made only of spaces counts as empty for conversion.
        Form.TextBox1.Text = "   "
        Form.ButtonConvert.PerformClick()
        CloseMessage_Timer.Dispose()
        ' The two messages come in the order of the two clicks.
        Assert.Equal(New String() {z(Convert_text_to_MP3_or_WAV_file_in_accordance_with_Integer), z(Text_can_not_be_converted_to_an_audio_file_Integer)}, Texts_List.ToArray())
        ' Neither refusal starts watching a WAV file.
        Assert.False(Form.TimerMonitorWavFile.Enabled)
    End Sub

    <Fact>
    Public Sub StopConversionLeavesNoFileAndSaysSo()
        Dim Form As MainForm = Nothing
        ShownMainFormWithVoice(Form)
        MainControlsSet.SavePath_String = NewFolder()
        MainControlsSet.SaveFileExt_Integer = 1
        ' Twenty copies of the sentence make the conversion run long enough to be stopped midway.
        Form.TextBox1.Text = String.Join(" ", Enumerable.Repeat("This is a rather long sentence for the test.", 20))
        Form.ButtonConvert.PerformClick()
        ' Once the WAV holds more than 10000 bytes, the conversion is known to be under way.
        MainFormTests.Pump(Function() myGetFileSize(WavFile_String) > 10000)
        Dim Texts_List As New List(Of String)
        Dim CloseMessage_Timer As Timer = CloseMessages(Texts_List)
        ' A second click on the same button, which now reads as stop, stops the conversion.
        Form.ButtonConvert.PerformClick()
        MainFormTests.Pump(Function() Texts_List.Count > 0)
        CloseMessage_Timer.Dispose()
        Assert.Equal(z(User_has_stopped_the_conversion_Integer), Texts_List.Single())
        ' Stopping leaves nothing in the save folder, and the WAV being written is gone too.
        Assert.Empty(Directory.GetFiles(MainControlsSet.SavePath_String))
        Assert.False(File.Exists(WavFile_String))
        Assert.Equal("(&C)" & z(Convert_Integer), Form.ButtonConvert.Text)
    End Sub

    <Fact>
    Public Sub WavToMp3ConvertsMonoAndStereoAndKeepsTheNames()
        MainFormTests.ShownMainForm()
        MainControlsSet.Mp3BitRate_UInt16 = 64
        Dim Folder_String As String = NewFolder()
        ' The first pass converts a mono tone and the second a stereo tone.
        For Channels_Integer As Integer = 1 To 2
            Dim Wav_String As String = NewToneWav(Path.Combine(Folder_String, "tone" & Channels_Integer & ".wav"), Channels_Integer, 3.5)
            MainFormTests.Forms.WavToMp3.Show()
            MainFormTests.Forms.WavToMp3.TextBoxSourceWav.Text = Wav_String
            MainFormTests.Forms.WavToMp3.TextBoxTargetMP3.Text = Path.ChangeExtension(Wav_String, ".mp3")
            MainFormTests.Forms.WavToMp3.ButtonConvert.PerformClick()
            MainFormTests.Pump(Function() MainFormTests.Forms.WavToMp3.LabelCompress.Text = z(Complete_Integer))
            Assert.Equal(z(Complete_Integer), MainFormTests.Forms.WavToMp3.LabelCompress.Text)
            ' The MP3 must hold 77175 samples a channel, give or take one frame of 576.
            Assert.InRange(Mp3Samples(Path.ChangeExtension(Wav_String, ".mp3"), Channels_Integer), CInt(22050 * 3.5) - 576, CInt(22050 * 3.5) + 576)
            MainFormTests.Forms.WavToMp3.Close()
        Next
        MainFormTests.Forms.WavToMp3.Show()
        ' Reopening the form shows the names from the last conversion, the stereo tone2.
        Assert.Equal(Path.Combine(Folder_String, "tone2.wav"), MainFormTests.Forms.WavToMp3.TextBoxSourceWav.Text)
        Assert.Equal(Path.Combine(Folder_String, "tone2.mp3"), MainFormTests.Forms.WavToMp3.TextBoxTargetMP3.Text)
        MainFormTests.Forms.WavToMp3.Close()
    End Sub

    <Fact>
    Public Sub WavToMp3EndsWithTheAfterConversionAction()
        Dim Wav_String As String = NewToneWav(Path.Combine(NewFolder(), "tone.wav"), 1, 1)
        Assert.True(MainFormTests.ShowsShutDown(Sub()
                                                    MainFormTests.Forms.WavToMp3.Show()
                                                    MainFormTests.Forms.WavToMp3.TextBoxSourceWav.Text = Wav_String
                                                    MainFormTests.Forms.WavToMp3.TextBoxTargetMP3.Text = Path.ChangeExtension(Wav_String, ".mp3")
                                                    MainFormTests.Forms.WavToMp3.ButtonConvert.PerformClick()
                                                    ' Pump waits until the Convert button is enabled
                                                    ' again, which marks the end of the conversion.
                                                    MainFormTests.Pump(Function() MainFormTests.Forms.WavToMp3.ButtonConvert.Enabled)
                                                End Sub))
        MainFormTests.Forms.WavToMp3.Close()
    End Sub

    <Fact>
    Public Sub WavToMp3SaysWhenTheWavFileOrTheFolderIsMissingAndStops()
        MainFormTests.ShownMainForm()
        Dim Folder_String As String = NewFolder()
        ' A 10 s stereo tone gives the conversion enough work for the stop to land before the
        ' first part is done.
        Dim Wav_String As String = NewToneWav(Path.Combine(Folder_String, "long.wav"), 2, 10)
        Dim Texts_List As New List(Of String)
        Dim CloseMessage_Timer As Timer = CloseMessages(Texts_List)
        MainFormTests.Forms.WavToMp3.Show()
        MainFormTests.Forms.WavToMp3.TextBoxSourceWav.Text = Path.Combine(Folder_String, "none.wav")
        ' The source file does not exist, so the first message names it.
        MainFormTests.Forms.WavToMp3.ButtonConvert.PerformClick()
        MainFormTests.Forms.WavToMp3.TextBoxSourceWav.Text = Wav_String
        ' The target's folder does not exist, so the second message names that folder.
        MainFormTests.Forms.WavToMp3.TextBoxTargetMP3.Text = Path.Combine(Folder_String, "none", "long.mp3")
        MainFormTests.Forms.WavToMp3.ButtonConvert.PerformClick()
        CloseMessage_Timer.Dispose()
        ' Each message is the path, two spaces, then the text from z.
        Assert.Equal(New String() {Path.Combine(Folder_String, "none.wav") & "  " & z(The_file_does_not_exist_please_check_it_Integer), Path.Combine(Folder_String, "none") & "  " & z(Folder_does_not_exist_Please_check_it_Integer)}, Texts_List.ToArray())
        ' Stop before the first part is compressed: no MP3 is left.
        MainFormTests.Forms.WavToMp3.TextBoxTargetMP3.Text = Path.Combine(Folder_String, "long.mp3")
        MainFormTests.Forms.WavToMp3.ButtonConvert.PerformClick()
        ' Stop is clicked straight after the start.
        MainFormTests.Forms.WavToMp3.ButtonStop.PerformClick()
        MainFormTests.Pump(Function() MainFormTests.Forms.WavToMp3.ButtonConvert.Enabled)
        Assert.Equal(z(User_has_stopped_the_conversion_Integer), MainFormTests.Forms.WavToMp3.LabelCompress.Text)
        Assert.False(File.Exists(Path.Combine(Folder_String, "long.mp3")))
        MainFormTests.Forms.WavToMp3.Close()
    End Sub

End Class
