Imports belnelor

' Reading aloud a list of text files, through FormSpeakFilesList and the main window.
Public Class SpeakFilesListTests

    ' The program's own FormSpeakFilesList (a new one after each Close), the one MainForm's menus show.
    Private Shared ReadOnly Property ListForm() As FormSpeakFilesList
        Get
            Return MainFormTests.Forms.FormSpeakFilesList
        End Get
    End Property

    ' A folder of three UTF-8 text files, opened in FormSpeakFilesList as a user double-clicking to it would.
    Private Shared Function ShowFormWithTextFolder() As String
        Dim Folder_String As String = Path.Combine(Path.GetTempPath(), "list" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder_String)
        File.WriteAllText(Path.Combine(Folder_String, "a.txt"), "First file.", System.Text.Encoding.UTF8)
        File.WriteAllText(Path.Combine(Folder_String, "b.txt"), "Second file.", System.Text.Encoding.UTF8)
        File.WriteAllText(Path.Combine(Folder_String, "c.txt"), "Third file.", System.Text.Encoding.UTF8)
        ListForm.Show()
        ' DirListBox1 takes a Windows-style path, so /tmp/listX is given as C:\tmp\listX; the
        ' reading test later expects FileListBox1.Path back in the plain form.
        ListForm.DirListBox1.Path = "C:" & Folder_String.Replace("/", "\")
        ' The folder is returned so callers can change its files or compare paths.
        Return Folder_String
    End Function

    <Fact>
    Public Sub ReadsTheSelectedFilesInListOrderAndKeepsFolderAndEncoding()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        Form.NumericUpDownSpeakTimes.Value = 1
        Dim Names_List As New List(Of String)
        Dim Texts_List As New List(Of String)
        ' Every text change is recorded, so the lists hold each shown file name and text in the
        ' order they appeared.
        Dim NameShown As EventHandler = Sub() Names_List.Add(Form.LabelSpeakFilesListFileName.Text)
        Dim TextShown As EventHandler = Sub() Texts_List.Add(Form.TextBox1.Text)
        AddHandler Form.LabelSpeakFilesListFileName.TextChanged, NameShown
        AddHandler Form.TextBox1.TextChanged, TextShown
        Dim Folder_String As String = ShowFormWithTextFolder()
        Dim Sound_String As String = MainFormTests.NewSoundFolder()
        ' RadioButton4 is chosen here so the test can check later that the choice is kept.
        ListForm.RadioButton4.Checked = True
        ' The third file is selected before the first, to show that reading follows list order and
        ' not the order of selection.
        ListForm.FileListBox1.SetSelected(2, True)
        ListForm.FileListBox1.SetSelected(0, True)
        ListForm.ButtonSpeak.PerformClick()
        ' Messages are pumped until list reading ends, with a limit of 60.
        MainFormTests.Pump(Function() Not Form.isReadingAloudFileList_Boolean, 60)
        RemoveHandler Form.LabelSpeakFilesListFileName.TextChanged, NameShown
        RemoveHandler Form.TextBox1.TextChanged, TextShown
        ' The name label changes once per file and is cleared at the end, which gives the trailing
        ' empty entry; b.txt was not selected, so it never appears.
        Assert.Equal(New String() {"a.txt", "c.txt", ""}, Names_List.ToArray)
        Assert.Equal(New String() {"First file.", "Third file."}, Texts_List.ToArray)
        ' The speak count is 1, so each of the two files writes one .wav.
        Assert.Equal(2, Directory.GetFiles(Sound_String, "*.wav").Length)
        ' The form is reopened to check that the folder and the radio choice were kept.
        ListForm.Show()
        Assert.Equal(Folder_String, ListForm.FileListBox1.Path)
        Assert.True(ListForm.RadioButton4.Checked)
        ListForm.Close()
    End Sub

    <Fact>
    Public Sub SelectAllAndNoneSelected()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        ShowFormWithTextFolder()
        ListForm.CheckBoxAllTextFile.Checked = True
        ' The all-text-files box selects every file in the folder: three here.
        Assert.Equal(3, ListForm.FileListBox1.SelectedItems.Count)
        ListForm.CheckBoxAllTextFile.Checked = False
        Assert.Equal(0, ListForm.FileListBox1.SelectedItems.Count)
        ' With none selected the message comes (closed here as the user would) and nothing is read.
        Dim Message_Boolean As Boolean = False
        ' With nothing selected, Speak shows a modal message and PerformClick blocks. A forms
        ' timer still ticks inside the modal loop, so it finds the modal form carrying the
        ' program's message title and closes it, which lets the click return.
        Dim CloseMessage_Timer As New Timer With {.Interval = 200, .Enabled = True}
        AddHandler CloseMessage_Timer.Tick, Sub()
                                                For Each Open_Form As System.Windows.Forms.Form In Application.OpenForms
                                                    If Open_Form.Modal And Open_Form.Text = MyApp.Msg_BoxTitle_String Then
                                                        Message_Boolean = True
                                                        Open_Form.Close()
                                                        Exit For
                                                    End If
                                                Next
                                            End Sub
        ListForm.ButtonSpeak.PerformClick()
        ' The timer is disposed so it cannot close dialogs in later tests.
        CloseMessage_Timer.Dispose()
        Assert.True(Message_Boolean)
        Assert.False(Form.isReadingAloudFileList_Boolean)
        Assert.True(ListForm.Visible)
        ListForm.Close()
    End Sub

    <Fact>
    Public Sub StopEndsTheWholeList()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        Form.NumericUpDownSpeakTimes.Value = 1
        ShowFormWithTextFolder()
        ListForm.CheckBoxAllTextFile.Checked = True
        ListForm.ButtonSpeak.PerformClick()
        ' Stop is pressed right after Speak, so reading ends during the first file. Its text stays
        ' in the box, the state goes back to 0 and the name label is cleared, so no later file
        ' starts.
        Form.ButtonStop.PerformClick()
        MainFormTests.Pump(Function() False, 3)
        Assert.False(Form.isReadingAloudFileList_Boolean)
        Assert.Equal("First file.", Form.TextBox1.Text)
        Assert.Equal(0, Form.SpeakState_UInt16)
        Assert.Equal("", Form.LabelSpeakFilesListFileName.Text)
    End Sub

    <Fact>
    Public Sub AnEmptyFileIsSkippedAndTheAfterReadingActionFollowsTheLastFile()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        Form.NumericUpDownSpeakTimes.Value = 1
        Dim Sound_String As String = MainFormTests.NewSoundFolder()
        ' b.txt is emptied after the folder is made, so of three files only two are read, giving
        ' two .wav files.
        File.WriteAllText(Path.Combine(ShowFormWithTextFolder(), "b.txt"), "")
        ListForm.CheckBoxAllTextFile.Checked = True
        Dim ReadingAtShutDown_Boolean As Boolean = True
        ' ShowsShutDown must return True. Inside it, the list is read, messages are pumped until
        ' FormShutDown shows, and the test records whether list reading was still on at that
        ' moment; it must already be off.
        Assert.True(MainFormTests.ShowsShutDown(Sub()
                                                    ListForm.ButtonSpeak.PerformClick()
                                                    MainFormTests.Pump(Function() MainFormTests.Forms.FormShutDown.Visible, 60)
                                                    ReadingAtShutDown_Boolean = Form.isReadingAloudFileList_Boolean
                                                End Sub))
        Assert.False(ReadingAtShutDown_Boolean)
        Assert.Equal(2, Directory.GetFiles(Sound_String, "*.wav").Length)
    End Sub

    <Fact>
    Public Sub ReadsTheChosenEncoding()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        Dim File_String As String = Path.Combine(Path.GetTempPath(), "be" & Guid.NewGuid.ToString("N") & ".txt")
        ' Unicode big endian without a byte order mark: only the chosen encoding reads it right.
        File.WriteAllBytes(File_String, System.Text.Encoding.BigEndianUnicode.GetBytes("Big end."))
        ' The batch fields are set directly, as the list form would leave them: one file, arrays
        ' used from index 1 with index 0 left Nothing, and a current index of 0 before the first
        ' file.
        Form.SpeakFilesListSelectedFilesNumberBatch_Integer = 1
        Form.SpeakFilesListTextFileNameBatch_String = New String() {Nothing, "be.txt"}
        Form.SpeakFilesListTextFileBatch_String = New String() {Nothing, File_String}
        Form.SpeakFilesListCurrentFilesIndexBatch_Integer = 0
        ' 3 is the code that TextFilesAreReadInTheirEncoding pairs with big-endian UTF-16.
        Form.SpeakFilesListEncoding_UShort = 3
        Form.isReadingAloudFileList_Boolean = True
        Form.SpeakFilesList()
        Assert.Equal("Big end.", Form.TextBox1.Text)
        ' Stop ends the speech that SpeakFilesList started.
        Form.ButtonStop.PerformClick()
        File.Delete(File_String)
    End Sub
End Class
