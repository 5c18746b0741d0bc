Imports belnelor

' Batch conversion of text files to sound files, through the program's own form.
Public Class BatchTests

    ' Every message box shown while Action runs is closed and its text kept.
    Private Shared Function Messages(ByVal Action As Action) As List(Of String)
        Dim Texts As New List(Of String)
        ' The 200 ms timer ticks only while messages are pumped, that is while a modal message box
        ' runs its own loop or while Pump waits, so it can close each box the Action opens.
        Dim Closer_Timer As New Timer With {.Interval = 200}
        AddHandler Closer_Timer.Tick, Sub()
                                          ' The open forms are copied to a list first, because
                                          ' closing a form changes Application.OpenForms during
                                          ' the loop.
                                          For Each Box_Form As Form In Application.OpenForms.Cast(Of Form).ToList()
                                              If Box_Form.GetType().Name = "MessageBoxForm" Then
                                                  ' The message box window type is not public, so it
                                                  ' is matched by its type name and its text is read
                                                  ' through reflection from its private field
                                                  ' msgbox_text.
                                                  Texts.Add(Box_Form.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box_Form))
                                                  Box_Form.Close()
                                              End If
                                          Next
                                      End Sub
        Closer_Timer.Start()
        Action()
        ' Stopping the timer keeps it from closing message boxes that belong to later tests.
        Closer_Timer.Stop()
        Return Texts
    End Function

    Private Shared Function NewFolder() As String
        ' A Guid in the name gives each call a new empty folder.
        Dim Folder_String As String = Path.Combine(Path.GetTempPath(), "batch" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder_String)
        Return Folder_String
    End Function

    ' The form as it opens with these kept settings, the main window speaking with the SAPI 5.1
    ' voice eSpeak-EN at normal rate and full volume.
    Private Shared Function OpenedForm(ByVal InputPath_String As String, ByVal OutputPath_String As String) As FormBatchText2Sound
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        Dim Voices As SpeechLib.ISpeechObjectTokens = New SpeechLib.SpVoice().GetVoices()
        ' The voice index is the position of eSpeak-EN among the SAPI voices; if no voice has that
        ' description, id_UInt16 keeps its old value.
        For i As Integer = 0 To Voices.Count - 1
            If Voices.Item(i).GetDescription() = "eSpeak-EN" Then ChangeVoice_TTS_Set.id_UInt16 = i
        Next
        ChangeVoice_TTS_Set.name_String = "eSpeak-EN"
        ChangeVoice_TTS_Set.ver_UInt16 = 51
        ChangeVoice_TTS_Set.rate_Integer = 50
        ChangeVoice_TTS_Set.volume_Integer = 100
        ' Called after the settings are changed so that the main window shows the voice now
        ' chosen.
        Form.SetLabelTTSName()
        Dim Key_RegistryKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\GalteZo\BatchText2SoundFiles")
        Key_RegistryKey.SetValue("InputPath_String", InputPath_String)
        Key_RegistryKey.SetValue("OutputPath_String", OutputPath_String)
        Key_RegistryKey.SetValue("RadioIndexTextEncodingType_UInt16", 4, RegistryValueKind.DWord)
        Key_RegistryKey.Close()
        MainFormTests.Forms.FormBatchText2Sound.Show()
        Return MainFormTests.Forms.FormBatchText2Sound
    End Function

    ' The sound data of a WAV file.
    Private Shared Function WavData(ByVal File_String As String) As Byte()
        Dim Wave As New WaveLib.WaveStream(File_String)
        ' The buffer is exactly the size of the data chunk, and it is filled by a single Read.
        Dim Data_Byte(CInt(Wave.Length) - 1) As Byte
        Wave.Read(Data_Byte, 0, Data_Byte.Length)
        Wave.Close()
        Return Data_Byte
    End Function

    ' The sound data of the text as espeak-ng speaks it with the voice eSpeak-EN.
    Private Shared Function EspeakData(ByVal Text_String As String) As Byte()
        Dim File_String As String = Path.Combine(NewFolder(), "espeak.wav")
        ' espeak-ng with -w writes a WAV file instead of playing the sound; the path and the text
        ' are each wrapped in double quotes.
        Process.Start(New ProcessStartInfo("espeak-ng", "-v en -w """ & File_String & """ """ & Text_String & """") With {.UseShellExecute = False}).WaitForExit()
        Return WavData(File_String)
    End Function

    <Fact>
    Public Sub ConvertsSelectedFilesToWav()
        Dim In_String As String = NewFolder()
        Dim Out_String As String = NewFolder()
        ' The two files use different encodings: UTF-8 without a byte order mark and with a
        ' non-ASCII letter, and UTF-16. The comparisons at the end check that both are read as the
        ' right text under the kept encoding choice.
        File.WriteAllText(Path.Combine(In_String, "a.txt"), "Héllo.", New Text.UTF8Encoding(False))
        File.WriteAllText(Path.Combine(In_String, "b.txt"), "Good morning, this is the second file.", Text.Encoding.Unicode)
        Dim Batch As FormBatchText2Sound = OpenedForm(In_String, Out_String)
        Assert.True(Batch.RadioButton4.Checked)
        Assert.Equal(2, Batch.ListBoxTextFiles.Items.Count)
        Batch.CheckBoxAllTextFile.Checked = True
        Dim Texts As List(Of String) = Messages(Sub()
                                                     Batch.ButtonToWAV.PerformClick()
                                                     ' Pump waits up to 60 while the stop button stays
                                                     ' enabled, that is while the batch is still running.
                                                     MainFormTests.Pump(Function() Not Batch.ButtonStopConvert.Enabled, 60)
                                                 End Sub)
        ' The only message shown is the completion notice, so no file failed along the way.
        Assert.Equal({"The Conversion is complete."}, Texts.ToArray())
        Assert.Empty(Batch.ListBoxFailedFiles.Items)
        ' Only the sound data is compared, since WavData skips everything before the data chunk.
        ' Equal bytes show that the form spoke the text as espeak-ng does.
        Assert.Equal(EspeakData("Héllo."), WavData(Path.Combine(Out_String, "a.wav")))
        Assert.Equal(EspeakData("Good morning, this is the second file."), WavData(Path.Combine(Out_String, "b.wav")))
        Batch.Close()
    End Sub

    <Fact>
    Public Sub TheMainConvertButtonLeavesTheBatchAndShutDownFollowsIt()
        Dim In_String As String = NewFolder()
        Dim Out_String As String = NewFolder()
        File.WriteAllText(Path.Combine(In_String, "a.txt"), "Good morning, this is the only file.")
        Dim Batch As FormBatchText2Sound = OpenedForm(In_String, Out_String)
        Batch.CheckBoxAllTextFile.Checked = True
        Dim Texts As List(Of String) = Nothing
        ' A click on the main window's Convert button during the batch must not end it: the batch
        ' still completes, a.wav is written, and the shut-down step is still shown.
        Assert.True(MainFormTests.ShowsShutDown(Sub() Texts = Messages(Sub()
                                                                           Batch.ButtonToWAV.PerformClick()
                                                                           MainFormTests.Forms.MainForm.ButtonConvert.PerformClick()
                                                                           MainFormTests.Pump(Function() Not Batch.ButtonStopConvert.Enabled, 60)
                                                                       End Sub)))
        Assert.Equal({"The Conversion is complete."}, Texts.ToArray())
        Assert.True(File.Exists(Path.Combine(Out_String, "a.wav")))
        Batch.Close()
    End Sub

    <Fact>
    Public Sub NoFileOrNoFolderGivesItsMessage()
        Dim In_String As String = NewFolder()
        File.WriteAllText(Path.Combine(In_String, "a.txt"), "Hello.")
        Dim Batch As FormBatchText2Sound = OpenedForm(In_String, NewFolder())
        ' With no file selected, this is the first check, and it comes before the folder check.
        Assert.Equal({"Please select at least one text file."}, Messages(Sub() Batch.ButtonToMP3.PerformClick()).ToArray())
        Batch.ListBoxTextFiles.SetSelected(0, True)
        ' A folder that does not exist is refused once a file has been selected.
        Batch.TextBoxOutputFolder.Text = Path.Combine(In_String, "missing")
        Assert.Equal({"Please select a valid folder."}, Messages(Sub() Batch.ButtonToMP3.PerformClick()).ToArray())
        ' Neither refusal starts a conversion, so the stop button stays disabled.
        Assert.False(Batch.ButtonStopConvert.Enabled)
        Batch.Close()
        ' Closing the form keeps the typed output folder even though it does not exist.
        Assert.Equal(Path.Combine(In_String, "missing"), Registry.CurrentUser.OpenSubKey("Software\GalteZo\BatchText2SoundFiles").GetValue("OutputPath_String"))
    End Sub
End Class
