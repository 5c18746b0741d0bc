Partial Public Class MainForm
    Private Sub MainForm_MenuStrip1_Speak_SlideSpeakWords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Speak_SlideSpeakWords.Click
        SlideReadAloud.Show()
    End Sub
End Class
