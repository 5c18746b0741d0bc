' Stand-in for the MP3MMedia library (MP3 writing): hands on to Debian's lame.
Namespace MP3MMedia
    Public Class Mp3WriterConfig
    End Class
End Namespace
