''' <summary>
''' Lets the user pick a drive, a folder and one or more files, plus a text encoding choice. It then
''' hands the full paths of the selected files and an encoding code from 1 to 4 to MainForm and asks
''' MainForm to read them aloud. The drive, directory and file list boxes are chained: a drive
''' change sets the folder, and a folder change repoints the file list and clears select-all. The
''' last drive, folder and encoding live in SpeakFilesListSet, are loaded from the current user's
''' registry on Load, and are written back whenever the form closes, including after Speak.
''' </summary>
Public Class FormSpeakFilesList
    Private SpeakFilesListSet As SpeakFilesListSet_Structure
    ''' <summary>
    ''' Holds the saved settings; RadioIndexTextEncodingType_UInt16 uses the same 1 to 4 numbering
    ''' as RadioButton1 to RadioButton4.
    ''' </summary>
    Public Structure SpeakFilesListSet_Structure
        Public Driver_String As String
        Public Path_String As String
        Public RadioIndexTextEncodingType_UInt16 As UInt16
    End Structure
    Private Sub ButtonSpeak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeak.Click
        MainForm.SpeakFilesListCurrentFilesIndexBatch_Integer = 0
        MainForm.SpeakFilesListSelectedFilesNumberBatch_Integer = 0
        ' The selection count sizes the batch; with nothing selected a message is shown and the
        ' sub exits before isReadingAloudFileList_Boolean is set.
        MainForm.SpeakFilesListSelectedFilesNumberBatch_Integer = FileListBox1.SelectedItems.Count
        If MainForm.SpeakFilesListSelectedFilesNumberBatch_Integer < 1 Then
            MessageBox.Show(z(Please_select_at_least_one_text_file_Integer), MyApp.Msg_BoxTitle_String)
            Exit Sub
        End If
        MainForm.isReadingAloudFileList_Boolean = True
        If RadioButton1.Checked = True Then
            ' The encoding code follows the checked radio button; if none is checked, MainForm
            ' keeps its previous value.
            MainForm.SpeakFilesListEncoding_UShort = 1
        End If
        If RadioButton2.Checked = True Then
            MainForm.SpeakFilesListEncoding_UShort = 2
        End If
        If RadioButton3.Checked = True Then
            MainForm.SpeakFilesListEncoding_UShort = 3
        End If
        If RadioButton4.Checked = True Then
            MainForm.SpeakFilesListEncoding_UShort = 4
        End If
        ' ReDim to the count gives count+1 slots and the loop fills from index 1, so slot 0 stays
        ' empty; with three files selected the arrays run 0 to 3 and entries 1 to 3 are used.
        ReDim MainForm.SpeakFilesListTextFileNameBatch_String(MainForm.SpeakFilesListSelectedFilesNumberBatch_Integer)
        ReDim MainForm.SpeakFilesListTextFileBatch_String(MainForm.SpeakFilesListSelectedFilesNumberBatch_Integer)
        Dim j As Integer = 0
        Dim i As Integer = 0
        ' Walks the items in list order, so the batch follows display order, not the order the
        ' files were clicked.
        For i = 0 To FileListBox1.Items.Count - 1
            If FileListBox1.GetSelected(i) Then
                j += 1
                MainForm.SpeakFilesListTextFileNameBatch_String(j) = FileListBox1.Items(i)
                ' The full path is the file list's current folder, a backslash and the file name.
                MainForm.SpeakFilesListTextFileBatch_String(j) = FileListBox1.Path & "\" & MainForm.SpeakFilesListTextFileNameBatch_String(j)
            End If
        Next i
        ' Speaking starts before Close, so the closing handler saves the settings only after
        ' MainForm already has the batch.
        MainForm.SpeakFilesList()
        Me.Close()
    End Sub
    Private Sub CheckBoxAllTextFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAllTextFile.CheckedChanged
        ' With an empty list the box unchecks itself; the CheckedChanged this raises finds the
        ' list still empty and exits again.
        If FileListBox1.Items.Count < 1 Then
            CheckBoxAllTextFile.Checked = False
            Exit Sub
        End If
        Dim j As Integer
        ' Checking selects every file and unchecking clears every selection, replacing any manual
        ' choice.
        If CheckBoxAllTextFile.Checked = True Then
            For j = 0 To FileListBox1.Items.Count - 1
                FileListBox1.SetSelected(j, True)
            Next j
        Else
            For j = 0 To FileListBox1.Items.Count - 1
                FileListBox1.SetSelected(j, False)
            Next j
        End If
    End Sub
    Private Sub DriveListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DriveListBox1.SelectedIndexChanged
        On Error GoTo ErrHandler
        SpeakFilesListSet.Driver_String = DriveListBox1.Drive
        ' If the new drive's first letter matches the saved folder's, the saved folder is
        ' restored; otherwise the first two characters of the drive, such as "d:", plus a
        ' backslash give the root "d:\".
        If Microsoft.VisualBasic.Left(SpeakFilesListSet.Driver_String, 1) = Microsoft.VisualBasic.Left(SpeakFilesListSet.Path_String, 1) Then
            DirListBox1.Path = SpeakFilesListSet.Path_String
        Else
            DirListBox1.Path = Microsoft.VisualBasic.Left(SpeakFilesListSet.Driver_String, 2) & "\"
        End If
        Exit Sub
' Any failure here, such as a drive that is not ready, resets both the setting and the controls to
' C:\.
ErrHandler:
        SpeakFilesListSet.Driver_String = "C:"
        SpeakFilesListSet.Path_String = "C:\"
        DriveListBox1.Drive = SpeakFilesListSet.Driver_String
        DirListBox1.Path = SpeakFilesListSet.Path_String
    End Sub
    Private Sub DirListBox1_Change(ByVal sender As Object, ByVal e As System.EventArgs) Handles DirListBox1.Change
        On Error GoTo ErrHandler
        ' Stored first so the drive handler and the closing save see the folder last shown.
        SpeakFilesListSet.Path_String = DirListBox1.Path
        FileListBox1.Path = DirListBox1.Path
        ' Select-all is cleared because the new folder brings a fresh file list.
        CheckBoxAllTextFile.Checked = False
        Exit Sub
' Errors are dropped here, so the earlier path stays in effect.
ErrHandler:
    End Sub
    Private Sub FormSpeakFilesList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Runs for both buttons and the window's own close button, so the settings are saved
        ' however the form closes.
        SaveSpeakFilesList()
    End Sub
    Private Sub SaveSpeakFilesList()
        On Error GoTo ErrHandler
        ' The encoding is taken from the radio buttons at close time, whether or not Speak ran.
        If RadioButton1.Checked = True Then SpeakFilesListSet.RadioIndexTextEncodingType_UInt16 = 1
        If RadioButton2.Checked = True Then SpeakFilesListSet.RadioIndexTextEncodingType_UInt16 = 2
        If RadioButton3.Checked = True Then SpeakFilesListSet.RadioIndexTextEncodingType_UInt16 = 3
        If RadioButton4.Checked = True Then SpeakFilesListSet.RadioIndexTextEncodingType_UInt16 = 4
        Dim key As Microsoft.Win32.RegistryKey
        ' CreateSubKey opens the key or creates it if absent; any registry failure jumps to the
        ' handler, and nothing more is saved.
        key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\GalteZo\SpeakFilesList")
        key.SetValue("Driver_String", SpeakFilesListSet.Driver_String, Microsoft.Win32.RegistryValueKind.String)
        key.SetValue("Path_String", SpeakFilesListSet.Path_String, Microsoft.Win32.RegistryValueKind.String)
        ' Stored as DWord; ReadSpeakFilesList converts it back to UInt16 on load.
        key.SetValue("RadioIndexTextEncodingType_UInt16", SpeakFilesListSet.RadioIndexTextEncodingType_UInt16, Microsoft.Win32.RegistryValueKind.DWord)
        key.Close()
        Exit Sub
ErrHandler:
    End Sub
    Private Sub ReadSpeakFilesList()
        On Error GoTo ErrHandler
        Dim key As Microsoft.Win32.RegistryKey
        key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\GalteZo\SpeakFilesList", False)
        ' With no key the current values are left unchanged.
        If key Is Nothing Then
            Exit Sub
        End If
        ' A value missing from an existing key comes back as Nothing; for the encoding this
        ' becomes 0, which Load maps to RadioButton1.
        SpeakFilesListSet.Driver_String = key.GetValue("Driver_String")
        SpeakFilesListSet.Path_String = key.GetValue("Path_String")
        SpeakFilesListSet.RadioIndexTextEncodingType_UInt16 = key.GetValue("RadioIndexTextEncodingType_UInt16")
        key.Close()
        Exit Sub
ErrHandler:
    End Sub
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
    Private Sub Language()
        ' All captions and tooltips come from z with index constants; the "(&R)", "(&C)" and
        ' "(&A)" prefixes add Alt-key mnemonics.
        Me.Text = z(Read_aloud_the_list_of_files_Integer)
        ToolTip1.SetToolTip(DirListBox1, z(Doubleclick_to_select_the_folder_Integer))
        ToolTip1.SetToolTip(FileListBox1, z(Press_the_Ctrl_key_and_use_the_mouse_to_select_the_Integer))
        ButtonSpeak.Text = "(&R)" & z(Read_aloud_Integer)
        ToolTip1.SetToolTip(ButtonSpeak, z(Read_aloud_the_list_of_files_Integer))
        ButtonClose.Text = "(&C)" & z(Close_Integer)
        ToolTip1.SetToolTip(ButtonClose, z(Close_this_window_Integer))
        LabelSelectedFileList.Text = z(File_list_Integer) & ":"
        LabelOpenFileEncodingType.Text = z(Type_of_text_encoding_Integer) & ":"
        CheckBoxAllTextFile.Text = "(&A)" & z(Select_All_Integer)
        ToolTip1.SetToolTip(CheckBoxAllTextFile, z(Select_all_the_text_files_above_Integer))
        ToolTip1.SetToolTip(RadioButton1, z(The_file_type_Integer))
        ToolTip1.SetToolTip(RadioButton2, z(The_file_type_Integer))
        ToolTip1.SetToolTip(RadioButton3, z(The_file_type_Integer))
        ToolTip1.SetToolTip(RadioButton4, z(The_file_type_Integer))
    End Sub
    Private Sub FormSpeakFilesList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error GoTo ErrHandler
        ' Captions are set first, so they appear even if the registry or path steps below fail.
        Language()
        Dim key As Microsoft.Win32.RegistryKey
        key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\GalteZo\SpeakFilesList", False)
        ' The key is opened here only to choose defaults; it is closed again, and
        ' ReadSpeakFilesList reopens it to load the values.
        If key Is Nothing Then
            SpeakFilesListSet.Driver_String = "C:"
            SpeakFilesListSet.Path_String = "C:\"
            SpeakFilesListSet.RadioIndexTextEncodingType_UInt16 = 1
        Else
            key.Close()
            ReadSpeakFilesList()
        End If
        ' Drive is set before Path so the directory box ends on the saved folder, and the file
        ' list follows that folder through the Change handler.
        DriveListBox1.Drive = SpeakFilesListSet.Driver_String
        DirListBox1.Path = SpeakFilesListSet.Path_String
        Select Case SpeakFilesListSet.RadioIndexTextEncodingType_UInt16
            Case 1
                RadioButton1.Checked = True
            Case 2
                RadioButton2.Checked = True
            Case 3
                RadioButton3.Checked = True
            Case 4
                RadioButton4.Checked = True
            ' A stored code outside 1 to 4, including 0 from a missing value, falls back to the
            ' first encoding.
            Case Else
                RadioButton1.Checked = True
        End Select
        Exit Sub
' On any load error the drive, folder and encoding code are reset to C:, C:\ and 1.
ErrHandler:
        SpeakFilesListSet.Driver_String = "C:"
        SpeakFilesListSet.Path_String = "C:\"
        DriveListBox1.Drive = SpeakFilesListSet.Driver_String
        DirListBox1.Path = SpeakFilesListSet.Path_String
        SpeakFilesListSet.RadioIndexTextEncodingType_UInt16 = 1
    End Sub

End Class
