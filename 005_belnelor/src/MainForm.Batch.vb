Partial Public Class MainForm

    Private Sub MainForm_MenuStrip1_File_TextFiles2SoundFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_File_TextFiles2SoundFiles.Click
        FormBatchText2Sound.Show()
    End Sub

End Class
