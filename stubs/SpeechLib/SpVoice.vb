' Stand-in for SAPI 5.1 (SpeechLib), speaking with espeak-ng.
Namespace SpeechLib
    Public Class SpVoice
    End Class
    Public Class SpFileStream
    End Class
End Namespace
