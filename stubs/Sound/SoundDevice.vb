' Stand-in for the sound device: plays PCM sound in real time, into BELNELOR_SOUND_DIR as numbered WAV files or through aplay.
Friend Module SoundDevice
    Declare Function SignalProcess Lib "libc" Alias "kill" (ByVal pid As Integer, ByVal sig As Integer) As Integer
    Public Const SIGKILL_Integer As Integer = 9
    Public Const SIGCONT_Integer As Integer = 18
    Public Const SIGSTOP_Integer As Integer = 19

    ''' <summary>
    ''' A 44-byte PCM WAV header for DataLen_Long bytes of sound.
    ''' </summary>
    Public Function WavHeader(ByVal Rate_Integer As Integer, ByVal Bits_Integer As Integer, ByVal Channels_Integer As Integer, ByVal DataLen_Long As Long) As Byte()
        Dim Header_MemoryStream As New MemoryStream(44)
        Dim Header_BinaryWriter As New BinaryWriter(Header_MemoryStream)
        Dim Block_Integer As Integer = Channels_Integer * Bits_Integer \ 8
        Header_BinaryWriter.Write(Text.Encoding.ASCII.GetBytes("RIFF"))
        Header_BinaryWriter.Write(CInt(36 + DataLen_Long))
        Header_BinaryWriter.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
        Header_BinaryWriter.Write(16)
        Header_BinaryWriter.Write(CShort(1))
        Header_BinaryWriter.Write(CShort(Channels_Integer))
        Header_BinaryWriter.Write(Rate_Integer)
        Header_BinaryWriter.Write(Rate_Integer * Block_Integer)
        Header_BinaryWriter.Write(CShort(Block_Integer))
        Header_BinaryWriter.Write(CShort(Bits_Integer))
        Header_BinaryWriter.Write(Text.Encoding.ASCII.GetBytes("data"))
        Header_BinaryWriter.Write(CInt(DataLen_Long))
        Return Header_MemoryStream.ToArray()
    End Function

    ''' <summary>
    ''' Creates the next numbered sound file in Dir_String: 1 + the highest 6-digit number among
    ''' its *.wav files, 000001.wav first. Another writer taking the same name makes it try again.
    ''' </summary>
    Public Function CreateNumberedFile(ByVal Dir_String As String) As FileStream
        Do
            Dim Max_Integer As Integer = 0
            For Each File_String As String In Directory.GetFiles(Dir_String, "*.wav")
                Dim Name_String As String = Path.GetFileNameWithoutExtension(File_String)
                If Name_String Like "######" AndAlso CInt(Name_String) > Max_Integer Then
                    Max_Integer = CInt(Name_String)
                End If
            Next
            Try
                Return New FileStream(Path.Combine(Dir_String, (Max_Integer + 1).ToString("000000") & ".wav"), FileMode.CreateNew)
            Catch ex As IOException
            End Try
        Loop
    End Function
End Module

''' <summary>
''' One sound being played: starts at once, Pause holds it, [Resume] goes on, [Stop] cuts it.
''' Played_Long counts the bytes of sound played so far.
''' </summary>
Friend Class SoundPlayer
    Private Pcm_Bytes() As Byte
    Private Block_Integer As Integer
    Private ByteRate_Integer As Integer
    Private Clock_Stopwatch As New Diagnostics.Stopwatch
    Private Stopped_Boolean As Boolean
    Private Aplay_Process As Diagnostics.Process
    Private Done_Event As New Threading.ManualResetEvent(False)
    Public Played_Long As Long

    Public Sub New(ByVal Pcm_Bytes() As Byte, ByVal Rate_Integer As Integer, ByVal Bits_Integer As Integer, ByVal Channels_Integer As Integer)
        Me.Pcm_Bytes = Pcm_Bytes
        Block_Integer = Channels_Integer * Bits_Integer \ 8
        ByteRate_Integer = Rate_Integer * Block_Integer
        Dim Dir_String As String = Environment.GetEnvironmentVariable("BELNELOR_SOUND_DIR")
        Dim Out_FileStream As FileStream
        If Dir_String <> "" Then
            Out_FileStream = CreateNumberedFile(Dir_String)
        Else
            Out_FileStream = New FileStream(Path.GetTempFileName(), FileMode.Create)
        End If
        Out_FileStream.Write(WavHeader(Rate_Integer, Bits_Integer, Channels_Integer, Pcm_Bytes.Length), 0, 44)
        If Dir_String = "" Then
            Out_FileStream.Write(Pcm_Bytes, 0, Pcm_Bytes.Length)
            Out_FileStream.Close()
            Aplay_Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("aplay", "-q """ & Out_FileStream.Name & """") With {.UseShellExecute = False})
        End If
        Clock_Stopwatch.Start()
        Dim Play_Thread As New Threading.Thread(Sub() Play(Out_FileStream))
        Play_Thread.IsBackground = True
        Play_Thread.Start()
    End Sub

    ''' <summary>
    ''' Writes the sound into the numbered file as fast as real time allows, or waits for aplay.
    ''' At the end the file holds what was played, with the header sizes set to it.
    ''' </summary>
    Private Sub Play(ByVal Out_FileStream As FileStream)
        If Aplay_Process IsNot Nothing Then
            Aplay_Process.WaitForExit()
            Played_Long = (CLng(Math.Min(Pcm_Bytes.Length, Clock_Stopwatch.Elapsed.TotalSeconds * ByteRate_Integer)) \ Block_Integer) * Block_Integer
            File.Delete(Out_FileStream.Name)
        Else
            Do
                Dim Target_Long As Long = (CLng(Math.Min(Pcm_Bytes.Length, Clock_Stopwatch.Elapsed.TotalSeconds * ByteRate_Integer)) \ Block_Integer) * Block_Integer
                Out_FileStream.Write(Pcm_Bytes, CInt(Played_Long), CInt(Target_Long - Played_Long))
                Out_FileStream.Flush()
                Played_Long = Target_Long
                If Played_Long = Pcm_Bytes.Length Or Stopped_Boolean Then
                    Exit Do
                End If
                Threading.Thread.Sleep(10)
            Loop
            Out_FileStream.Position = 4
            Out_FileStream.Write(BitConverter.GetBytes(CInt(36 + Played_Long)), 0, 4)
            Out_FileStream.Position = 40
            Out_FileStream.Write(BitConverter.GetBytes(CInt(Played_Long)), 0, 4)
            Out_FileStream.Close()
        End If
        Done_Event.Set()
    End Sub

    Public Sub Pause()
        Clock_Stopwatch.Stop()
        If Aplay_Process IsNot Nothing Then
            SignalProcess(Aplay_Process.Id, SIGSTOP_Integer)
        End If
    End Sub

    Public Sub [Resume]()
        Clock_Stopwatch.Start()
        If Aplay_Process IsNot Nothing Then
            SignalProcess(Aplay_Process.Id, SIGCONT_Integer)
        End If
    End Sub

    Public Sub [Stop]()
        Clock_Stopwatch.Stop()
        Stopped_Boolean = True
        If Aplay_Process IsNot Nothing Then
            SignalProcess(Aplay_Process.Id, SIGKILL_Integer)
        End If
    End Sub

    ''' <summary>
    ''' True once the sound has ended or was stopped; waits up to Ms_Integer (-1: no limit).
    ''' </summary>
    Public Function WaitDone(ByVal Ms_Integer As Integer) As Boolean
        Return Done_Event.WaitOne(Ms_Integer)
    End Function
End Class
