Imports belnelor

' Batch conversion of text files to sound files (job 6), through the program's own form.
Public Class BatchTests

    ' Every message box shown while Action runs is closed and its text kept.
    Private Shared Function Messages(ByVal Action As Action) As List(Of String)
        Dim Texts As New List(Of String)
        Dim Closer_Timer As New Timer With {.Interval = 200}
        AddHandler Closer_Timer.Tick, Sub()
                                          For Each Box_Form As Form In Application.OpenForms.Cast(Of Form).ToList()
                                              If Box_Form.GetType().Name = "MessageBoxForm" Then
                                                  Texts.Add(Box_Form.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box_Form))
                                                  Box_Form.Close()
                                              End If
                                          Next
                                      End Sub
        Closer_Timer.Start()
        Action()
        Closer_Timer.Stop()
        Return Texts
    End Function

    Private Shared Function NewFolder() As String
        Dim Folder_String As String = Path.Combine(Path.GetTempPath(), "batch" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder_String)
        Return Folder_String
    End Function

    ' The form as it opens with these kept settings.
    Private Shared Function OpenedForm(ByVal InputPath_String As String, ByVal OutputPath_String As String) As FormBatchText2Sound
        MainFormTests.ShownMainForm()
        Dim Key_RegistryKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\GalteZo\BatchText2SoundFiles")
        Key_RegistryKey.SetValue("InputPath_String", InputPath_String)
        Key_RegistryKey.SetValue("OutputPath_String", OutputPath_String)
        Key_RegistryKey.SetValue("RadioIndexTextEncodingType_UInt16", 4, RegistryValueKind.DWord)
        Key_RegistryKey.Close()
        MainFormTests.Forms.FormBatchText2Sound.Show()
        Return MainFormTests.Forms.FormBatchText2Sound
    End Function

    ' The largest sample of a 16-bit WAV file's data.
    Private Shared Function Loudest(ByVal WavFile_String As String) As Integer
        Dim Bytes() As Byte = File.ReadAllBytes(WavFile_String)
        Dim Max_Integer As Integer = 0
        For i As Integer = 44 To Bytes.Length - 2 Step 2
            Max_Integer = Math.Max(Max_Integer, Math.Abs(CInt(BitConverter.ToInt16(Bytes, i))))
        Next
        Return Max_Integer
    End Function

    <Fact>
    Public Sub ConvertsSelectedFilesToWav()
        Dim In_String As String = NewFolder()
        Dim Out_String As String = NewFolder()
        File.WriteAllText(Path.Combine(In_String, "a.txt"), "Héllo.", New Text.UTF8Encoding(False))
        File.WriteAllText(Path.Combine(In_String, "b.txt"), "Good morning, this is the second file, which is longer.", Text.Encoding.Unicode)
        Dim Batch As FormBatchText2Sound = OpenedForm(In_String, Out_String)
        Assert.True(Batch.RadioButton4.Checked)
        Assert.Equal(2, Batch.ListBoxTextFiles.Items.Count)
        Batch.CheckBoxAllTextFile.Checked = True
        Dim Texts As List(Of String) = Messages(Sub()
                                                     Batch.ButtonToWAV.PerformClick()
                                                     MainFormTests.Pump(Function() Not Batch.ButtonStopConvert.Enabled, 60)
                                                 End Sub)
        Assert.Equal({"The Conversion is complete."}, Texts.ToArray())
        Assert.Empty(Batch.ListBoxFailedFiles.Items)
        Dim A_String As String = Path.Combine(Out_String, "a.wav")
        Dim B_String As String = Path.Combine(Out_String, "b.wav")
        Assert.True(Loudest(A_String) > 1000)
        Assert.True(Loudest(B_String) > 1000)
        Assert.True(New FileInfo(B_String).Length > New FileInfo(A_String).Length)
        Batch.Close()
    End Sub

    <Fact>
    Public Sub NoFileOrNoFolderGivesItsMessage()
        Dim In_String As String = NewFolder()
        File.WriteAllText(Path.Combine(In_String, "a.txt"), "Hello.")
        Dim Batch As FormBatchText2Sound = OpenedForm(In_String, NewFolder())
        Assert.Equal({"Please select at least one text file."}, Messages(Sub() Batch.ButtonToMP3.PerformClick()).ToArray())
        Batch.ListBoxTextFiles.SetSelected(0, True)
        Batch.TextBoxOutputFolder.Text = Path.Combine(In_String, "missing")
        Assert.Equal({"Please select a valid folder."}, Messages(Sub() Batch.ButtonToMP3.PerformClick()).ToArray())
        Assert.False(Batch.ButtonStopConvert.Enabled)
        Batch.Close()
        Assert.Equal(Path.Combine(In_String, "missing"), Registry.CurrentUser.OpenSubKey("Software\GalteZo\BatchText2SoundFiles").GetValue("OutputPath_String"))
    End Sub
End Class
