Partial Public Class MainForm

    ''' <summary>
    ''' Reads aloud the next file of the list that FormSpeakFilesList filled (slots 1 to
    ''' SpeakFilesListSelectedFilesNumberBatch_Integer): its text goes into TextBox1 in the chosen
    ''' encoding, its name into LabelSpeakFilesListFileName, and the reading starts.
    ''' </summary>
    Public Sub SpeakFilesList()
        SpeakFilesListCurrentFilesIndexBatch_Integer += 1
        Dim TextEncoding_Encoding As System.Text.Encoding
        ' 1 Default, 2 Unicode, 3 Unicode big endian, 4 UTF8: the radio buttons of FormSpeakFilesList.
        Select Case SpeakFilesListEncoding_UShort
            Case 2
                TextEncoding_Encoding = System.Text.Encoding.Unicode
            Case 3
                TextEncoding_Encoding = System.Text.Encoding.BigEndianUnicode
            Case 4
                TextEncoding_Encoding = System.Text.Encoding.UTF8
            Case Else
                TextEncoding_Encoding = System.Text.Encoding.Default
        End Select
        LabelSpeakFilesListFileName.Text = SpeakFilesListTextFileNameBatch_String(SpeakFilesListCurrentFilesIndexBatch_Integer)
        TextBox1.Text = System.IO.File.ReadAllText(SpeakFilesListTextFileBatch_String(SpeakFilesListCurrentFilesIndexBatch_Integer), TextEncoding_Encoding)
        ' A reading still going on (the list was started during one) is stopped first, so that the
        ' button starts this file instead of pausing; Stop ends lists, so the flag is set again.
        If StopOrPauseFromWhere_UInt16 <> 0 Then
            ButtonStop_Click(ButtonStop, New EventArgs)
            isReadingAloudFileList_Boolean = True
        End If
        ButtonSpeak_Click(ButtonSpeak, New EventArgs)
    End Sub

    ''' <summary>
    ''' Called when a reading ends while isReadingAloudFileList_Boolean is set: reads the next
    ''' selected file, or ends the list after the last one.
    ''' </summary>
    Public Sub SpeakFilesListNext()
        If SpeakFilesListCurrentFilesIndexBatch_Integer < SpeakFilesListSelectedFilesNumberBatch_Integer Then
            SpeakFilesList()
        Else
            isReadingAloudFileList_Boolean = False
            LabelSpeakFilesListFileName.Text = ""
        End If
    End Sub

    Private Sub MainForm_MenuStrip1_Speak_SpeakFilesList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Speak_SpeakFilesList.Click
        FormSpeakFilesList.Show()
    End Sub

    Private Sub ToolStripMenuItem_SpeakFilesList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_SpeakFilesList.Click
        FormSpeakFilesList.Show()
    End Sub

End Class
