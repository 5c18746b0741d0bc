' Stand-in for SAPI 4.0 (ACTIVEVOICEPROJECTLib.DirectSS), speaking with espeak-ng through the SAPI 5.1 stand-in.
Namespace ACTIVEVOICEPROJECTLib
    ''' <summary>
    ''' A SAPI 4.0 voice over a SAPI 5.1 stand-in voice: engines are espeak-ng's voices, numbered
    ''' from 1; Speed is espeak-ng's words per minute; volumes run 0..65535. AudioStart and AudioStop
    ''' come around each spoken text, with the time (FILETIME) in two halves.
    ''' </summary>
    Public Class DirectSS
        Public Event AudioStart(ByVal hi As Integer, ByVal lo As Integer)
        Public Event AudioStop(ByVal hi As Integer, ByVal lo As Integer)
        Private WithEvents Voice_SpVoice As New SpeechLib.SpVoice
        Private VolumeLeft_Integer As Integer = 65535
        Private VolumeRight_Integer As Integer = 65535
        Public Property Initialized As Integer

        Public ReadOnly Property CountEngines() As Integer
            Get
                Return Voice_SpVoice.GetVoices().Count
            End Get
        End Property

        Public ReadOnly Property ModeName(ByVal Index As Integer) As String
            Get
                Return Voice_SpVoice.GetVoices().Item(Index - 1).GetDescription()
            End Get
        End Property

        Public Sub [Select](ByVal Index As Integer)
            Voice_SpVoice.Voice = Voice_SpVoice.GetVoices().Item(Index - 1)
        End Sub

        Public Property Speed() As Integer
            Get
                Return Voice_SpVoice.Wpm_Integer
            End Get
            Set(ByVal value As Integer)
                Voice_SpVoice.Wpm_Integer = value
            End Set
        End Property

        ''' <summary>
        ''' espeak-ng's slowest speed in words per minute.
        ''' </summary>
        Public ReadOnly Property MinSpeed() As Integer
            Get
                Return 80
            End Get
        End Property

        ''' <summary>
        ''' espeak-ng's fastest speed in words per minute.
        ''' </summary>
        Public ReadOnly Property MaxSpeed() As Integer
            Get
                Return 450
            End Get
        End Property

        Public Property VolumeLeft() As Integer
            Get
                Return VolumeLeft_Integer
            End Get
            Set(ByVal value As Integer)
                VolumeLeft_Integer = value
                SetAmplitude()
            End Set
        End Property

        Public Property VolumeRight() As Integer
            Get
                Return VolumeRight_Integer
            End Get
            Set(ByVal value As Integer)
                VolumeRight_Integer = value
                SetAmplitude()
            End Set
        End Property

        Public ReadOnly Property MinVolumeLeft() As Integer
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property MaxVolumeLeft() As Integer
            Get
                Return 65535
            End Get
        End Property

        ''' <summary>
        ''' The sound is mono: the mean of both volumes, 65535 being espeak-ng's normal amplitude 100.
        ''' </summary>
        Private Sub SetAmplitude()
            Voice_SpVoice.Amplitude_Integer = CInt((CLng(VolumeLeft_Integer) + VolumeRight_Integer) * 50 \ 65535)
        End Sub

        Public Sub Speak(ByVal Text As String)
            Voice_SpVoice.Speak(Text, SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync)
        End Sub

        Public Sub AudioPause()
            Voice_SpVoice.Pause()
        End Sub

        Public Sub AudioResume()
            Voice_SpVoice.Resume()
        End Sub

        ''' <summary>
        ''' Drops what is queued and cuts what is being spoken.
        ''' </summary>
        Public Sub AudioReset()
            Voice_SpVoice.Purge()
        End Sub

        Private Sub Voice_SpVoice_StartStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles Voice_SpVoice.StartStream
            Dim Time_Bytes() As Byte = BitConverter.GetBytes(DateTime.Now.ToFileTime())
            RaiseEvent AudioStart(BitConverter.ToInt32(Time_Bytes, 4), BitConverter.ToInt32(Time_Bytes, 0))
        End Sub

        Private Sub Voice_SpVoice_EndStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles Voice_SpVoice.EndStream
            Dim Time_Bytes() As Byte = BitConverter.GetBytes(DateTime.Now.ToFileTime())
            RaiseEvent AudioStop(BitConverter.ToInt32(Time_Bytes, 4), BitConverter.ToInt32(Time_Bytes, 0))
        End Sub
    End Class

    Public Class DirectSSClass
        Inherits DirectSS
    End Class
End Namespace
