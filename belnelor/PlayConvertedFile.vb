''' <summary>
''' Shows the result of a finished conversion and lets the user play the output file, reveal it in
''' Explorer or close the window. On load, it fills every caption and tooltip from shared string
''' values and picks the output path from OutputFileType_Integer (1 uses MP3File_String, 2 uses
''' WavFile_String). It then shows that file's size in kilobytes, copies the voice name and elapsed
''' time from MainForm's labels, and widens the form if long labels would be cut off. The Paint
''' handlers draw a manual underline on each button when isToDrawAccessKeyUnderline_Boolean is set.
''' </summary>
Public Class PlayConvertedFile


    Private Sub PlayConvertedFile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrorHandle:
        Me.Text = PlayConvertedFile_Title_Str
        Me.ButtonPlay.Text = PlayConvertedFile_ButtonPlayText_Str
        Me.ToolTip1.SetToolTip(ButtonPlay, PlayConvertedFile_ButtonPlayTip_Str)

        Me.ButtonOpenFolder.Text = PlayConvertedFile_ButtonOpenFolderText_Str
        Me.ToolTip1.SetToolTip(ButtonOpenFolder, PlayConvertedFile_ButtonOpenFolderTip_Str)
        Me.ButtonClose.Text = PlayConvertedFile_ButtonCloseText_Str
        Me.ToolTip1.SetToolTip(ButtonClose, PlayConvertedFile_ButtonCloseTip_Str)


        Me.LabelConvertTo.Text = PlayConvertedFile_LabelConvertToText_Str
        Me.LabelSuccess.Text = PlayConvertedFile_LabelSuccessText_Str
        Me.LabelFileSize1.Text = PlayConvertedFile_LabelFileSize1Text_Str
        Me.LabelElapsedTime1.Text = PlayConvertedFile_LabelElapsedTime1Text_Str
        Me.LabelTTSEngineName1.Text = PlayConvertedFile_LabelTTSEngineName1Text_Str
        Dim file_size As String
        Select Case OutputFileType_Integer
            Case 1
                Me.LabelFile.Text = MP3File_String
                ' The byte count is divided by 1024 and CLng rounds the result to a whole number,
                ' so 1,536,000 bytes becomes 1500.
                file_size = CLng(myGetFileSize(MP3File_String) / 1024)
            Case 2
                Me.LabelFile.Text = WavFile_String
                file_size = CLng(myGetFileSize(WavFile_String) / 1024)
            Case Else
                Me.Close()
        End Select

        ' Only one separator is inserted, three digits from the right, so "1500" (length 4)
        ' becomes "1,500".
        If (file_size.Length > 3) Then
            file_size = file_size.Insert(file_size.Length - 3, ",")
        End If
        Me.LabelFileSize2.Text = file_size + " " + "KB"
        Me.LabelTTSEngineName2.Text = MainForm.LabelVoiceName.Text
        Me.LabelElapsedTime2.Text = MainForm.LabelElapsedTime.Text

        ' A label whose right edge passes 375 pixels sets the form width to that edge plus a
        ' 30-pixel margin. The second check runs after this one, so when both labels pass 375 the
        ' TTS engine label decides the width.
        If ((Me.LabelFile.Location.X + Me.LabelFile.Width) > 375) Then
            Me.Width = Me.LabelFile.Location.X + Me.LabelFile.Width + 30
        End If

        If ((Me.LabelTTSEngineName2.Location.X + Me.LabelTTSEngineName2.Width) > 375) Then
            Me.Width = Me.LabelTTSEngineName2.Location.X + Me.LabelTTSEngineName2.Width + 30
        End If

        Exit Sub
ErrorHandle:
        ' Any runtime error during loading jumps here and shows its number and description under
        ' the app's message box title.
        MessageBox.Show((Err.Number & "   " & Err.Description), MyApp.Msg_BoxTitle_String)
    End Sub
    Private Sub ButtonPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPlay.Click
        ' Passing a file path to Process.Start opens it in the program Windows associates with its
        ' extension.
        Process.Start(Me.LabelFile.Text)
    End Sub

    Private Sub ButtonClose_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonClose.Paint
        ' The line starts at the stored X,Y point and runs 11 pixels to the right. The pen is
        ' disposed right after drawing because it is created on every paint.
        If (isToDrawAccessKeyUnderline_Boolean) Then
            Dim MyPen As New Pen(Color.Black, 1.0F)
            e.Graphics.DrawLine(MyPen, PlayConvertedFile_ButtonClose_PaintX, PlayConvertedFile_ButtonClose_PaintY, PlayConvertedFile_ButtonClose_PaintX + 11, PlayConvertedFile_ButtonClose_PaintY)
            MyPen.Dispose()
        End If
    End Sub
    Private Sub ButtonPlay_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonPlay.Paint
        If (isToDrawAccessKeyUnderline_Boolean) Then
            Dim MyPen As New Pen(Color.Black, 1.0F)
            e.Graphics.DrawLine(MyPen, PlayConvertedFile_ButtonPlay_PaintX, PlayConvertedFile_ButtonPlay_PaintY, PlayConvertedFile_ButtonPlay_PaintX + 10, PlayConvertedFile_ButtonPlay_PaintY)
            MyPen.Dispose()
        End If
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub ButtonOpenFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpenFolder.Click
        On Error GoTo ErrorHandle:
        ' The /n,/select switches open a new Explorer window with the file highlighted. The path
        ' is wrapped in quotes so that paths containing spaces stay one argument.
        Shell("explorer.exe /n,/select,""" & Me.LabelFile.Text & """", AppWinStyle.NormalFocus)
        Me.Close()

        Exit Sub
ErrorHandle:
        MessageBox.Show((Err.Number & " " & Err.Description), MyApp.Msg_BoxTitle_String, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Private Sub ButtonOpenFolder_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonOpenFolder.Paint
        If (isToDrawAccessKeyUnderline_Boolean) Then
            Dim MyPen As New Pen(Color.Black, 1.0F)
            e.Graphics.DrawLine(MyPen, PlayConvertedFile_ButtonOpenFolder_PaintX, PlayConvertedFile_ButtonOpenFolder_PaintY, PlayConvertedFile_ButtonOpenFolder_PaintX + 12, PlayConvertedFile_ButtonOpenFolder_PaintY)
            MyPen.Dispose()
        End If

    End Sub

End Class
