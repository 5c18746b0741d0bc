' Stand-in for the WaveLib library (reading WAV files).
Namespace WaveLib
    Public Class WaveStream
    End Class
End Namespace
