' Stand-in for SAPI 5.1 (SpeechLib), speaking with espeak-ng.
Namespace SpeechLib
    Public Enum SpeechVoiceSpeakFlags
        SVSFDefault = 0
        SVSFlagsAsync = 1
        SVSFPurgeBeforeSpeak = 2
        SVSFIsFilename = 4
        SVSFIsXML = 8
        SVSFIsNotXML = 16
    End Enum

    Public Enum SpeechRunState
        SRSEDone = 1
        SRSEIsSpeaking = 2
    End Enum

    Public Class ISpeechVoiceStatus
        Public ReadOnly RunningState As SpeechRunState

        Friend Sub New(ByVal RunningState As SpeechRunState)
            Me.RunningState = RunningState
        End Sub
    End Class

    ''' <summary>
    ''' One espeak-ng voice: Id is the voice name espeak-ng -v takes, the description is
    ''' "eSpeak-" and the upper-case name of its voice file, e.g. eSpeak-EN-US.
    ''' </summary>
    Public Class ISpeechObjectToken
        Public ReadOnly Id As String
        Private Description_String As String

        Friend Sub New(ByVal Id As String, ByVal Description_String As String)
            Me.Id = Id
            Me.Description_String = Description_String
        End Sub

        Public Function GetDescription(Optional ByVal Locale As Integer = 0) As String
            Return Description_String
        End Function
    End Class

    Public Class ISpeechObjectTokens
        Implements Collections.IEnumerable
        Private Tokens_List As List(Of ISpeechObjectToken)

        Friend Sub New(ByVal Tokens_List As List(Of ISpeechObjectToken))
            Me.Tokens_List = Tokens_List
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Tokens_List.Count
            End Get
        End Property

        Public Function Item(ByVal Index As Integer) As ISpeechObjectToken
            Return Tokens_List(Index)
        End Function

        Public Function GetEnumerator() As Collections.IEnumerator Implements Collections.IEnumerable.GetEnumerator
            Return Tokens_List.GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' A voice. Speak queues the text; one worker thread speaks the queue in order with espeak-ng,
    ''' into the sound device or, when AudioOutputStream is set, into that file. StartStream and
    ''' EndStream are raised on the thread that created the voice when it has a
    ''' SynchronizationContext (the UI thread), otherwise on the worker.
    ''' </summary>
    Public Class SpVoice
        Public Event StartStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object)
        Public Event EndStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object)
        Private Shared Voices_ISpeechObjectTokens As ISpeechObjectTokens
        Private Context_SynchronizationContext As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
        Private Lock_Object As New Object
        ' Each entry: stream number, text, flags, voice id, words per minute, amplitude, output stream.
        Private Queue_List As New List(Of Object())
        Private Worker_Thread As Threading.Thread
        Private Idle_Event As New Threading.ManualResetEvent(True)
        Private LastStream_Integer As Integer
        Private Paused_Boolean As Boolean
        Private Cancel_Boolean As Boolean
        Private Current_Process As Diagnostics.Process
        Private Current_SoundPlayer As SoundPlayer
        Private Rate_Integer As Integer
        Private Volume_Integer As Integer = 100
        ' espeak-ng -s and -a values; the SAPI 4.0 stand-in sets them directly.
        Friend Wpm_Integer As Integer = 175
        Friend Amplitude_Integer As Integer = 100
        Public Property Voice As ISpeechObjectToken
        Public Property AudioOutputStream As SpFileStream

        ''' <summary>
        ''' Starts with espeak-ng's own default voice, en.
        ''' </summary>
        Public Sub New()
            For Each Token As ISpeechObjectToken In GetVoices()
                If Token.GetDescription() = "eSpeak-EN" Then
                    Voice = Token
                End If
            Next
        End Sub

        ''' <summary>
        ''' espeak-ng's voices, sorted by description, listed once per run. The attributes are not
        ''' used: every espeak-ng voice is listed.
        ''' </summary>
        Public Function GetVoices(Optional ByVal RequiredAttributes As String = "", Optional ByVal OptionalAttributes As String = "") As ISpeechObjectTokens
            If Voices_ISpeechObjectTokens Is Nothing Then
                Dim List_Process As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("espeak-ng", "--voices") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim Lines_String() As String = List_Process.StandardOutput.ReadToEnd().Split(ChrW(10))
                List_Process.WaitForExit()
                Dim Tokens_List As New List(Of ISpeechObjectToken)
                ' Columns: Pty Language Age/Gender VoiceName File Other; the first line names them.
                For i As Integer = 1 To Lines_String.Length - 1
                    Dim Fields_String() As String = Lines_String(i).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                    If Fields_String.Length >= 5 Then
                        Dim Name_String As String = Fields_String(4).Substring(Fields_String(4).LastIndexOf("/") + 1).ToUpperInvariant()
                        Tokens_List.Add(New ISpeechObjectToken(Fields_String(4), "eSpeak-" & Name_String))
                        ' Module1 lists English with the female variant f2 among the free voices.
                        If Name_String = "EN" Then
                            Tokens_List.Add(New ISpeechObjectToken(Fields_String(4) & "+f2", "eSpeak-EN+F2"))
                        End If
                    End If
                Next
                Tokens_List.Sort(Function(A_Token, B_Token) String.CompareOrdinal(A_Token.GetDescription(), B_Token.GetDescription()))
                Voices_ISpeechObjectTokens = New ISpeechObjectTokens(Tokens_List)
            End If
            Return Voices_ISpeechObjectTokens
        End Function

        ''' <summary>
        ''' -10..10; each step of 10 speaks 3 times faster or slower than espeak-ng's 175 words per minute.
        ''' </summary>
        Public Property Rate() As Integer
            Get
                Return Rate_Integer
            End Get
            Set(ByVal value As Integer)
                Rate_Integer = value
                Wpm_Integer = CInt(175 * 3 ^ (value / 10))
            End Set
        End Property

        ''' <summary>
        ''' 0..100; 100 is espeak-ng's normal amplitude.
        ''' </summary>
        Public Property Volume() As Integer
            Get
                Return Volume_Integer
            End Get
            Set(ByVal value As Integer)
                Volume_Integer = value
                Amplitude_Integer = value
            End Set
        End Property

        ''' <summary>
        ''' Queues Text and returns its stream number; without SVSFlagsAsync it waits until all is
        ''' spoken. SVSFPurgeBeforeSpeak first drops the queue and cuts what is being spoken.
        ''' </summary>
        Public Function Speak(ByVal Text As String, Optional ByVal Flags As SpeechVoiceSpeakFlags = SpeechVoiceSpeakFlags.SVSFDefault) As Integer
            Dim Stream_Integer As Integer
            SyncLock Lock_Object
                If (Flags And SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak) <> 0 Then
                    Purge()
                End If
                LastStream_Integer = LastStream_Integer + 1
                Stream_Integer = LastStream_Integer
                Queue_List.Add(New Object() {Stream_Integer, Text, Flags, Voice.Id, Wpm_Integer, Amplitude_Integer, AudioOutputStream})
                Idle_Event.Reset()
                If Worker_Thread Is Nothing Then
                    Worker_Thread = New Threading.Thread(AddressOf Work)
                    Worker_Thread.IsBackground = True
                    Worker_Thread.Start()
                End If
            End SyncLock
            If (Flags And SpeechVoiceSpeakFlags.SVSFlagsAsync) = 0 Then
                WaitUntilDone(-1)
            End If
            Return Stream_Integer
        End Function

        ''' <summary>
        ''' Drops the queue and cuts the text being spoken; its EndStream still comes.
        ''' </summary>
        Friend Sub Purge()
            SyncLock Lock_Object
                Queue_List.Clear()
                Cancel_Boolean = True
                If Current_Process IsNot Nothing Then
                    SignalProcess(-Current_Process.Id, SIGKILL_Integer)
                End If
                If Current_SoundPlayer IsNot Nothing Then
                    Current_SoundPlayer.Stop()
                End If
            End SyncLock
        End Sub

        Public Sub Pause()
            SyncLock Lock_Object
                Paused_Boolean = True
                If Current_SoundPlayer IsNot Nothing Then
                    Current_SoundPlayer.Pause()
                End If
            End SyncLock
        End Sub

        Public Sub [Resume]()
            SyncLock Lock_Object
                Paused_Boolean = False
                If Current_SoundPlayer IsNot Nothing Then
                    Current_SoundPlayer.Resume()
                End If
            End SyncLock
        End Sub

        ''' <summary>
        ''' True when the queue is spoken; waits up to msTimeout milliseconds (-1: no limit).
        ''' </summary>
        Public Function WaitUntilDone(ByVal msTimeout As Integer) As Boolean
            Return Idle_Event.WaitOne(msTimeout)
        End Function

        Public ReadOnly Property Status() As ISpeechVoiceStatus
            Get
                If Idle_Event.WaitOne(0) Then
                    Return New ISpeechVoiceStatus(SpeechRunState.SRSEDone)
                End If
                Return New ISpeechVoiceStatus(SpeechRunState.SRSEIsSpeaking)
            End Get
        End Property

        Private Sub Work()
            Do
                Dim Item_Object() As Object
                SyncLock Lock_Object
                    If Queue_List.Count = 0 Then
                        Worker_Thread = Nothing
                        Idle_Event.Set()
                        Exit Sub
                    End If
                    Item_Object = Queue_List(0)
                    Queue_List.RemoveAt(0)
                    Cancel_Boolean = False
                End SyncLock
                RaiseStreamEvent(False, Item_Object(0), 0)
                Dim Position_Long As Long = 0
                If Item_Object(1) <> "" Then
                    Position_Long = SpeakItem(Item_Object)
                End If
                RaiseStreamEvent(True, Item_Object(0), Position_Long)
            Loop
        End Sub

        ''' <summary>
        ''' Speaks one queue entry: espeak-ng makes the sound and sox turns it into the output's
        ''' format; a file stream gets the data as it comes, the sound device gets it whole.
        ''' Returns the bytes of sound written or played.
        ''' </summary>
        Private Function SpeakItem(ByVal Item_Object() As Object) As Long
            Dim Out_SpFileStream As SpFileStream = Item_Object(6)
            Dim Format_SpAudioFormat As New SpAudioFormat
            If Out_SpFileStream IsNot Nothing Then
                Format_SpAudioFormat = Out_SpFileStream.Format
            End If
            Dim Command_String As String = "espeak-ng -b 1 -v " & Item_Object(3) & " -s " & Item_Object(4) & " -a " & Item_Object(5)
            If (Item_Object(2) And SpeechVoiceSpeakFlags.SVSFIsXML) <> 0 Then
                Command_String = Command_String & " -m"
            End If
            Command_String = Command_String & " --stdin --stdout | sox -q -t wav - -t raw -r " & Format_SpAudioFormat.Rate() & " -e " & If(Format_SpAudioFormat.Bits() = 8, "unsigned", "signed") & " -b " & Format_SpAudioFormat.Bits() & " -c " & Format_SpAudioFormat.Channels() & " -"
            Dim Synth_Process As Diagnostics.Process
            SyncLock Lock_Object
                If Cancel_Boolean Then
                    Return 0
                End If
                ' setsid makes sh lead its own process group, so Purge can kill the whole pipe.
                Synth_Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("setsid", "sh -c """ & Command_String & """") With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
                Current_Process = Synth_Process
            End SyncLock
            Dim Text_Bytes() As Byte = New Text.UTF8Encoding(False).GetBytes(CStr(Item_Object(1)))
            Dim Input_Thread As New Threading.Thread(Sub()
                                                         Try
                                                             Synth_Process.StandardInput.BaseStream.Write(Text_Bytes, 0, Text_Bytes.Length)
                                                             Synth_Process.StandardInput.Close()
                                                         Catch ex As IOException
                                                         End Try
                                                     End Sub)
            Input_Thread.Start()
            Dim Pcm_MemoryStream As New MemoryStream
            Dim Written_Long As Long = 0
            Dim Buffer_Bytes(8191) As Byte
            Dim Read_Integer As Integer = Synth_Process.StandardOutput.BaseStream.Read(Buffer_Bytes, 0, Buffer_Bytes.Length)
            Do While Read_Integer > 0
                If Out_SpFileStream IsNot Nothing Then
                    Out_SpFileStream.WriteData(Buffer_Bytes, Read_Integer)
                Else
                    Pcm_MemoryStream.Write(Buffer_Bytes, 0, Read_Integer)
                End If
                Written_Long = Written_Long + Read_Integer
                Read_Integer = Synth_Process.StandardOutput.BaseStream.Read(Buffer_Bytes, 0, Buffer_Bytes.Length)
            Loop
            Synth_Process.WaitForExit()
            Dim Player_SoundPlayer As SoundPlayer
            SyncLock Lock_Object
                Current_Process = Nothing
                If Out_SpFileStream IsNot Nothing Or Cancel_Boolean Then
                    Return Written_Long
                End If
                Player_SoundPlayer = New SoundPlayer(Pcm_MemoryStream.ToArray(), Format_SpAudioFormat.Rate(), Format_SpAudioFormat.Bits(), Format_SpAudioFormat.Channels())
                If Paused_Boolean Then
                    Player_SoundPlayer.Pause()
                End If
                Current_SoundPlayer = Player_SoundPlayer
            End SyncLock
            Player_SoundPlayer.WaitDone(-1)
            SyncLock Lock_Object
                Current_SoundPlayer = Nothing
            End SyncLock
            Return Player_SoundPlayer.Played_Long
        End Function

        Private Sub RaiseStreamEvent(ByVal End_Boolean As Boolean, ByVal Stream_Integer As Integer, ByVal Position_Long As Long)
            If Context_SynchronizationContext Is Nothing Then
                RaiseStreamEventNow(End_Boolean, Stream_Integer, Position_Long)
            Else
                Context_SynchronizationContext.Post(Sub(State_Object) RaiseStreamEventNow(End_Boolean, Stream_Integer, Position_Long), Nothing)
            End If
        End Sub

        Private Sub RaiseStreamEventNow(ByVal End_Boolean As Boolean, ByVal Stream_Integer As Integer, ByVal Position_Long As Long)
            If End_Boolean Then
                RaiseEvent EndStream(Stream_Integer, Position_Long)
            Else
                RaiseEvent StartStream(Stream_Integer, Position_Long)
            End If
        End Sub
    End Class

    Public Class SpVoiceClass
        Inherits SpVoice
    End Class
End Namespace
