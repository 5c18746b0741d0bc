''' <summary>
''' Converts a WAV file to MP3 a slice at a time on Timer1 ticks, so the window keeps answering
''' during the work. ButtonConvert_Click checks the paths, opens the WaveStream and Mp3Writer and
''' starts the timer. Each tick encodes up to 1 MiB and shows the percentage done. The tick that
''' reads nothing, or that sees isToStop_Boolean, closes both streams and reports the end. Stop and
''' closing the window set isToStop_Boolean, and a stopped conversion deletes its partial MP3. The
''' two file names are kept in the current user's registry between openings.
''' </summary>
Public Class WavToMp3
    Private m_Config As MP3MMedia.Mp3WriterConfig
    Private Input_WaveStream As WaveLib.WaveStream
    Private m_Writer As MP3MMedia.Mp3Writer
    ''' <summary>
    ''' read_Long counts the input bytes encoded so far, and total_Long is the input length used as
    ''' the divisor of the percentage.
    ''' </summary>
    Private read_Long As Long
    Private actual_Long As Long
    Private total_Long As Long
    Private StartTime_Date As Date
    Private isToStop_Boolean As Boolean

    Private Sub WavToMp3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = z(Convert_WAV_to_MP3_Integer)
        ButtonSourceWav.Text = z(Select_a_wav_file_Integer)
        ButtonTargetMP3.Text = z(MP3_file_name_Integer)
        ButtonConvert.Text = z(Start_conversion_Integer)
        ButtonStop.Text = z(Stop_Conversion_Integer)
        ButtonClose.Text = z(Close_Integer)
        ToolTip1.SetToolTip(ButtonClose, z(Close_this_window_Integer))
        ' The file names of the last time.
        Dim RegK As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\GalteZo\WaveToMp3", False)
        If RegK IsNot Nothing Then
            TextBoxSourceWav.Text = RegK.GetValue("WavFile_String", "")
            TextBoxTargetMP3.Text = RegK.GetValue("Mp3File_String", "")
            RegK.Close()
        End If
    End Sub

    Private Sub WavToMp3_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' While a conversion runs, the flag is set and a tick is run at once. That tick takes the
        ' finishing branch, which closes both streams and deletes the partial MP3 before the
        ' window goes.
        If Timer1.Enabled Then
            isToStop_Boolean = True
            Timer1_Tick(Timer1, New EventArgs)
        End If
        Dim RegK As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\GalteZo\WaveToMp3")
        RegK.SetValue("WavFile_String", TextBoxSourceWav.Text)
        RegK.SetValue("Mp3File_String", TextBoxTargetMP3.Text)
        RegK.Close()
    End Sub

    Private Sub ButtonSourceWav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSourceWav.Click
        OpenFileDialog1.FileName = TextBoxSourceWav.Text
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            TextBoxSourceWav.Text = OpenFileDialog1.FileName
            ' Proposes the MP3 file beside the WAV file.
            TextBoxTargetMP3.Text = IO.Path.ChangeExtension(OpenFileDialog1.FileName, ".mp3")
        End If
    End Sub

    Private Sub ButtonTargetMP3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTargetMP3.Click
        SaveFileDialog1.FileName = TextBoxTargetMP3.Text
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            TextBoxTargetMP3.Text = SaveFileDialog1.FileName
        End If
    End Sub

    Private Sub ButtonConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConvert.Click
        On Error GoTo ErrorHandle
        If Not IO.File.Exists(TextBoxSourceWav.Text) Then
            MessageBox.Show(TextBoxSourceWav.Text & "  " & z(The_file_does_not_exist_please_check_it_Integer), MyApp.Msg_BoxTitle_String, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The target folder must already exist, since FileMode.Create makes only the file.
        If Not IO.Directory.Exists(IO.Path.GetDirectoryName(TextBoxTargetMP3.Text)) Then
            MessageBox.Show(IO.Path.GetDirectoryName(TextBoxTargetMP3.Text) & "  " & z(Folder_does_not_exist_Please_check_it_Integer), MyApp.Msg_BoxTitle_String, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Input_WaveStream = New WaveLib.WaveStream(TextBoxSourceWav.Text)
        m_Config = New MP3MMedia.Mp3WriterConfig(Input_WaveStream.Format, MainControlsSet.Mp3BitRate_UInt16)
        ' FileMode.Create replaces any file already at the target path.
        m_Writer = New MP3MMedia.Mp3Writer(New IO.FileStream(TextBoxTargetMP3.Text, IO.FileMode.Create), m_Config)
        total_Long = Input_WaveStream.Length
        read_Long = 0
        isToStop_Boolean = False
        StartTime_Date = Now
        ButtonConvert.Enabled = False
        Timer1.Enabled = True
        Exit Sub
' A failure in opening the input or creating the writer is reported here, and the timer is never
' started.
ErrorHandle:
        MessageBox.Show((Err.Number & "   " & Err.Description), MyApp.Msg_BoxTitle_String)
    End Sub

    ''' <summary>
    ''' Compresses a part of the WAV file on each tick, showing how much is done.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        LabelElapsedTime.Text = GetTimeStr(DateDiff(DateInterval.Second, StartTime_Date, Now))
        ' 1,048,576 bytes is a multiple of 2 and of 4, so a full read holds whole 16-bit mono or
        ' stereo frames, as Mp3Writer.Write needs.
        Dim Buffer_Byte(1048575) As Byte
        actual_Long = Input_WaveStream.Read(Buffer_Byte, 0, Buffer_Byte.Length)
        ' The tick encodes only when it read data and no stop was asked for; otherwise it falls
        ' through to finish.
        If actual_Long > 0 And Not isToStop_Boolean Then
            m_Writer.Write(Buffer_Byte, 0, actual_Long)
            read_Long = read_Long + actual_Long
            ' With integer division, 3,145,728 of 10,485,760 bytes shows 30%.
            LabelCompress.Text = z(Compress_Integer) & " - " & (read_Long * 100 \ total_Long) & "%"
            Exit Sub
        End If
        ' The timer is turned off first, so no later tick reads from the closed streams.
        Timer1.Enabled = False
        ' Closing the writer flushes the encoder and closes the MP3 file. This must come before
        ' the file is deleted.
        m_Writer.Close()
        Input_WaveStream.Close()
        If isToStop_Boolean Then
            IO.File.Delete(TextBoxTargetMP3.Text)
            LabelCompress.Text = z(User_has_stopped_the_conversion_Integer)
        Else
            LabelCompress.Text = z(Complete_Integer)
            MainForm.AfterReadingOrConversion()
        End If
        ButtonConvert.Enabled = True
    End Sub

    Private Sub ButtonStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStop.Click
        ' The stop takes effect on the next tick.
        isToStop_Boolean = True
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

End Class
