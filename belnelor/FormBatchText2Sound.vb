''' <summary>
''' Batch conversion: each selected text file of a folder becomes an MP3 or WAV file of the same
''' base name in the output folder, one after the other, through MainForm.SaveTextAsSoundFile in
''' the main window's voice, volume and rate.
''' </summary>
Public Class FormBatchText2Sound
    ''' <summary>
    ''' The folders and encoding choice that persist between openings. Load fills in defaults and
    ''' ReadBatchText2Sound overrides them, and FormClosing writes them back through
    ''' SaveBatchText2Sound. InputPath_String is also the folder that ConvertFiles joins each
    ''' selected name onto, so it must be the folder the list was filled from.
    ''' </summary>
    Private BatchText2SoundSet As BatchText2SoundSet_Structure
    Public Structure BatchText2SoundSet_Structure
        Public InputPath_String As String
        Public OutputPath_String As String
        ''' <summary>
        ''' Holds 1 to 4, as GetRadioIndexTextEncodingType maps the radio buttons. A missing
        ''' registry value reads as 0, which Load shows as RadioButton1.
        ''' </summary>
        Public RadioIndexTextEncodingType_UInt16 As UInt16
    End Structure
    ' The text files of the running batch in slots 1 to Count; CurrentFileIndex_Integer is 0 while
    ' no batch runs, so a SoundFileSaved of the main window's own conversion is not taken as ours.
    Private BatchFiles_String() As String
    ''' <summary>
    ''' FormClosing also reads this to tell whether a batch must be stopped.
    ''' </summary>
    Private CurrentFileIndex_Integer As Integer
    ''' <summary>
    ''' Set by the MP3 or WAV button for the whole batch and joined after a dot to each output base
    ''' name.
    ''' </summary>
    Private SoundFileExt_String As String
    ''' <summary>
    ''' Taken once when the batch starts, so changing the radio buttons during a run affects only
    ''' the next batch.
    ''' </summary>
    Private TextEncoding_UShort As UInt16

    Private Sub ButtonToMP3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonToMP3.Click
        ConvertFiles("mp3")
    End Sub
    Private Sub ButtonToWAV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonToWAV.Click
        ConvertFiles("wav")
    End Sub
    ''' <summary>
    ''' Checks the input, fixes the settings for the batch, fills the file array and starts only the
    ''' first file. Each later file is started from MainForm_SoundFileSaved when the main window
    ''' reports the previous one done.
    ''' </summary>
    Private Sub ConvertFiles(ByVal Ext_String As String)
        If ListBoxTextFiles.SelectedItems.Count < 1 Then
            MessageBox.Show(z(Please_select_at_least_one_text_file_Integer), MyApp.Msg_BoxTitle_String)
            Exit Sub
        End If
        ' The output folder is not created here, so it must already exist.
        If Not IO.Directory.Exists(TextBoxOutputFolder.Text) Then
            MessageBox.Show(z(Please_select_a_valid_folder_Integer), MyApp.Msg_BoxTitle_String)
            Exit Sub
        End If
        ' Copied now, so the folder stays fixed for this batch even if the text box is edited
        ' during the run.
        BatchText2SoundSet.OutputPath_String = TextBoxOutputFolder.Text
        TextEncoding_UShort = GetRadioIndexTextEncodingType()
        SoundFileExt_String = Ext_String
        ' The files go in list order, top to bottom.
        ReDim BatchFiles_String(ListBoxTextFiles.SelectedItems.Count)
        ' ReDim takes the upper bound, so 3 selected files give slots 0 to 3, and j fills 1, 2 and
        ' 3.
        Dim j As Integer = 0
        For Each FileName_String As String In ListBoxTextFiles.SelectedItems
            j += 1
            ' The list holds bare names, so each one is joined to the folder ShowTextFiles last
            ' listed.
            BatchFiles_String(j) = IO.Path.Combine(BatchText2SoundSet.InputPath_String, FileName_String)
        Next
        ListBoxFailedFiles.Items.Clear()
        ' ConvertNextFile sets Value to the current index minus 1. With 5 files, the bar stands at
        ' 2 while the third runs.
        ProgressBar1.Maximum = j
        ProgressBar1.Value = 0
        ' Only Stop stays usable, so a second batch can't refill BatchFiles_String during a run.
        ButtonToMP3.Enabled = False
        ButtonToWAV.Enabled = False
        ButtonStopConvert.Enabled = True
        ' Starting from 0 makes the first increment in ConvertNextFile land on slot 1.
        CurrentFileIndex_Integer = 0
        ConvertNextFile()
    End Sub
    ''' <summary>
    ''' Starts the next file that the main window takes; a file that can't be read, is empty or
    ''' finds no voice goes to the failed list. After the last file the batch ends.
    ''' </summary>
    Private Sub ConvertNextFile()
        ' Length - 1 is the file count because slot 0 is unused, so 3 files give Length 4 and
        ' indices 1 to 3. A failed file loops straight on to the next one without waiting for a
        ' SoundFileSaved event.
        Do While CurrentFileIndex_Integer < BatchFiles_String.Length - 1
            CurrentFileIndex_Integer += 1
            ProgressBar1.Value = CurrentFileIndex_Integer - 1
            LabelProgress.Text = z(Conversion_Integer) & ": " & CurrentFileIndex_Integer & "/" & (BatchFiles_String.Length - 1) & "  " & IO.Path.GetFileName(BatchFiles_String(CurrentFileIndex_Integer))
            ' True means the main window has taken the file. This sub returns, and the next file
            ' waits for SoundFileSaved.
            If StartFile(BatchFiles_String(CurrentFileIndex_Integer)) Then Exit Sub
            ListBoxFailedFiles.Items.Add(IO.Path.GetFileName(BatchFiles_String(CurrentFileIndex_Integer)))
        Loop
        ' Reached only when no file is left to start. EndBatch zeroes the index, so later
        ' SoundFileSaved events are ignored.
        EndBatch()
        ProgressBar1.Value = ProgressBar1.Maximum
        ' Before the message, which waits for the user.
        MainForm.AfterReadingOrConversion()
        MessageBox.Show(z(The_Conversion_is_complete_Integer), MyApp.Msg_BoxTitle_String)
    End Sub
    ''' <summary>
    ''' Returns False for whitespace-only text or any error in reading or starting. Otherwise it
    ''' returns what SaveTextAsSoundFile returns.
    ''' </summary>
    Private Function StartFile(ByVal TextFile_String As String) As Boolean
        On Error GoTo ErrHandler
        Dim Text_String As String = MainForm.ReadTextFile(TextFile_String, TextEncoding_UShort)
        If Text_String.Trim() = "" Then Return False
        ' The output keeps the input's base name with the chosen extension, so notes.txt in an MP3
        ' batch becomes notes.mp3 in the output folder.
        Return MainForm.SaveTextAsSoundFile(Text_String, IO.Path.Combine(BatchText2SoundSet.OutputPath_String, IO.Path.GetFileNameWithoutExtension(TextFile_String) & "." & SoundFileExt_String))
' Any runtime error above jumps here, and the file counts as failed.
ErrHandler:
        Return False
    End Function
    ''' <summary>
    ''' Wired to the main window's event in Load. An index of 0 means no batch of this form is
    ''' running.
    ''' </summary>
    Private Sub MainForm_SoundFileSaved(ByVal SoundFile_String As String, ByVal isStopped_Boolean As Boolean)
        If CurrentFileIndex_Integer = 0 Then Exit Sub
        ' A stopped batch ends with no completion message and no AfterReadingOrConversion call.
        ' The stopped file is not added to the failed list.
        If isStopped_Boolean Then
            EndBatch()
            Exit Sub
        End If
        ConvertNextFile()
    End Sub
    ''' <summary>
    ''' The progress bar and label keep their last values until the next batch.
    ''' </summary>
    Private Sub EndBatch()
        CurrentFileIndex_Integer = 0
        ButtonToMP3.Enabled = True
        ButtonToWAV.Enabled = True
        ButtonStopConvert.Enabled = False
    End Sub
    ''' <summary>
    ''' The file being converted is stopped and deleted by the main window, whose SoundFileSaved then
    ''' ends the batch before the next file.
    ''' </summary>
    Private Sub ButtonStopConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStopConvert.Click
        MainForm.StopConvert()
    End Sub
    ''' <summary>
    ''' Sets every item to the box's state, so unchecking clears the whole selection, including
    ''' items picked by hand.
    ''' </summary>
    Private Sub CheckBoxAllTextFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAllTextFile.CheckedChanged
        Dim j As Integer
        For j = 0 To ListBoxTextFiles.Items.Count - 1
            ListBoxTextFiles.SetSelected(j, CheckBoxAllTextFile.Checked)
        Next j
    End Sub
    Private Sub ButtonSelectInputFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelectInputFolder.Click
        ' The dialog opens at the folder currently listed.
        FolderBrowserDialog1.SelectedPath = BatchText2SoundSet.InputPath_String
        If FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ShowTextFiles(FolderBrowserDialog1.SelectedPath)
    End Sub
    ''' <summary>
    ''' Lists the .txt files of the folder by name; the select-all box is cleared for the new list.
    ''' </summary>
    Public Sub ShowTextFiles(ByVal Path_String As String)
        ' If the folder can't be read, the list stays cleared while the label and InputPath_String
        ' already point at that folder.
        On Error GoTo ErrHandler
        BatchText2SoundSet.InputPath_String = Path_String
        LabelInputFolder.Text = Path_String
        ListBoxTextFiles.Items.Clear()
        CheckBoxAllTextFile.Checked = False
        ' Only the folder's own .txt files are listed, not those in subfolders.
        For Each TextFile_String As String In IO.Directory.GetFiles(Path_String, "*.txt")
            ListBoxTextFiles.Items.Add(IO.Path.GetFileName(TextFile_String))
        Next
        Exit Sub
ErrHandler:
    End Sub
    Private Sub ButtonSelectFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelectFolder.Click
        FolderBrowserDialog1.SelectedPath = TextBoxOutputFolder.Text
        If FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        TextBoxOutputFolder.Text = FolderBrowserDialog1.SelectedPath
    End Sub
    ''' <summary>
    ''' RadioButton1 and the case of no checked button both give 1.
    ''' </summary>
    Private Function GetRadioIndexTextEncodingType() As UInt16
        If RadioButton2.Checked = True Then Return 2
        If RadioButton3.Checked = True Then Return 3
        If RadioButton4.Checked = True Then Return 4
        Return 1
    End Function
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Stops a running batch, detaches from the main window's event and saves the settings.
    ''' </summary>
    Private Sub FormBatchText2Sound_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A batch still running stops with its window.
        If CurrentFileIndex_Integer > 0 Then
            ' The index is zeroed before StopConvert, so the SoundFileSaved that the stop leads to
            ' finds 0 and is ignored.
            CurrentFileIndex_Integer = 0
            MainForm.StopConvert()
        End If
        ' Detached so the main window's later SoundFileSaved events no longer reach this closed
        ' form.
        RemoveHandler MainForm.SoundFileSaved, AddressOf MainForm_SoundFileSaved
        ' Set to True in Load and cleared here.
        BatchText2SoundOpened_Boolean = False
        SaveBatchText2Sound()
    End Sub
    ''' <summary>
    ''' The output folder and encoding are refreshed from the controls, while InputPath_String is
    ''' already current from ShowTextFiles. An error skips the remaining writes without a message.
    ''' </summary>
    Private Sub SaveBatchText2Sound()
        On Error GoTo ErrHandler
        BatchText2SoundSet.OutputPath_String = TextBoxOutputFolder.Text
        BatchText2SoundSet.RadioIndexTextEncodingType_UInt16 = GetRadioIndexTextEncodingType()
        Dim key As Microsoft.Win32.RegistryKey
        key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\GalteZo\BatchText2SoundFiles")
        key.SetValue("InputPath_String", BatchText2SoundSet.InputPath_String, Microsoft.Win32.RegistryValueKind.String)
        key.SetValue("OutputPath_String", BatchText2SoundSet.OutputPath_String, Microsoft.Win32.RegistryValueKind.String)
        key.SetValue("RadioIndexTextEncodingType_UInt16", BatchText2SoundSet.RadioIndexTextEncodingType_UInt16, Microsoft.Win32.RegistryValueKind.DWord)
        key.Close()
        Exit Sub
ErrHandler:
    End Sub
    ''' <summary>
    ''' Runs only if the key exists. A missing value replaces the Load default with Nothing, or with
    ''' 0 for the encoding index.
    ''' </summary>
    Private Sub ReadBatchText2Sound()
        On Error GoTo ErrHandler
        Dim key As Microsoft.Win32.RegistryKey
        key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\GalteZo\BatchText2SoundFiles", False)
        If key Is Nothing Then
            Exit Sub
        End If
        BatchText2SoundSet.InputPath_String = key.GetValue("InputPath_String")
        BatchText2SoundSet.OutputPath_String = key.GetValue("OutputPath_String")
        BatchText2SoundSet.RadioIndexTextEncodingType_UInt16 = key.GetValue("RadioIndexTextEncodingType_UInt16")
        key.Close()
        Exit Sub
ErrHandler:
    End Sub
    Private Sub Language()
        Me.Text = z(Batch_convert_text_files_to_audio_files_Integer)
        FrameInputFolder.Text = z(Please_select_the_text_files_to_convert_Integer)
        ButtonSelectInputFolder.Text = "(&F)" & z(Select_Integer)
        LabelSelectTextFile.Text = z(Source_Text_files_Integer) & ":"
        ToolTip1.SetToolTip(ListBoxTextFiles, z(Press_the_Ctrl_key_and_use_the_mouse_to_select_the_Integer))
        CheckBoxAllTextFile.Text = "(&A)" & z(Select_All_Files_Integer)
        ToolTip1.SetToolTip(CheckBoxAllTextFile, z(Select_all_the_text_files_above_Integer))
        LabelSelectTextEncodingType.Text = z(Type_of_text_encoding_Integer) & ":"
        FrameOutFolder.Text = z(Select_output_folder_Integer)
        ButtonSelectFolder.Text = "(&S)" & z(Select_Integer)
        ToolTip1.SetToolTip(ButtonSelectFolder, z(Select_output_folder_Integer))
        FrameConversion.Text = z(Conversion_Integer)
        ToolTip1.SetToolTip(ButtonToMP3, z(Batch_convert_text_files_you_have_selected_to_MP3__Integer))
        ToolTip1.SetToolTip(ButtonToWAV, z(Batch_convert_text_files_you_have_selected_to_WAV__Integer))
        ButtonStopConvert.Text = "(&P)" & z(Stop_Conversion_Integer)
        LabelFailedFiles.Text = z(The_error_files_Integer) & ":"
        ButtonClose.Text = "(&C)" & z(Close_Integer)
        ToolTip1.SetToolTip(ButtonClose, z(Close_this_window_Integer))
    End Sub
    ''' <summary>
    ''' Language must run first, since ShowTextFiles and the rest only fill values. The defaults
    ''' below stand only when the registry key is absent.
    ''' </summary>
    Private Sub FormBatchText2Sound_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Language()
        BatchText2SoundOpened_Boolean = True
        AddHandler MainForm.SoundFileSaved, AddressOf MainForm_SoundFileSaved
        BatchText2SoundSet.InputPath_String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        BatchText2SoundSet.OutputPath_String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        BatchText2SoundSet.RadioIndexTextEncodingType_UInt16 = 1
        ReadBatchText2Sound()
        ShowTextFiles(BatchText2SoundSet.InputPath_String)
        TextBoxOutputFolder.Text = BatchText2SoundSet.OutputPath_String
        ' 1 and any other value check RadioButton1.
        Select Case BatchText2SoundSet.RadioIndexTextEncodingType_UInt16
            Case 2
                RadioButton2.Checked = True
            Case 3
                RadioButton3.Checked = True
            Case 4
                RadioButton4.Checked = True
            Case Else
                RadioButton1.Checked = True
        End Select
    End Sub

End Class
