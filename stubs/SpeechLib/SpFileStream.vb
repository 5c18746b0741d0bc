' Stand-in for SAPI 5.1 (SpeechLib) file streams: a WAV file a voice speaks into.
Namespace SpeechLib
    Public Enum SpeechStreamFileMode
        SSFMOpenForRead = 0
        SSFMOpenReadWrite = 1
        SSFMCreate = 2
        SSFMCreateForWrite = 3
    End Enum

    ''' <summary>
    ''' PCM formats: value 4 + 4 * rate index + 2 for 16 bits + 1 for stereo.
    ''' </summary>
    Public Enum SpeechAudioFormatType
        ''' <summary>
        ''' Only the PCM formats are defined in this stub, unlike SAPI's SpeechAudioFormatType,
        ''' which also has non-PCM values such as SAFTDefault and the ADPCM, GSM and mu-law formats.
        ''' </summary>
        SAFT8kHz8BitMono = 4
        SAFT8kHz8BitStereo
        SAFT8kHz16BitMono
        SAFT8kHz16BitStereo
        SAFT11kHz8BitMono
        SAFT11kHz8BitStereo
        SAFT11kHz16BitMono
        SAFT11kHz16BitStereo
        SAFT12kHz8BitMono
        SAFT12kHz8BitStereo
        SAFT12kHz16BitMono
        SAFT12kHz16BitStereo
        SAFT16kHz8BitMono
        SAFT16kHz8BitStereo
        SAFT16kHz16BitMono
        SAFT16kHz16BitStereo
        SAFT22kHz8BitMono
        SAFT22kHz8BitStereo
        SAFT22kHz16BitMono
        SAFT22kHz16BitStereo
        SAFT24kHz8BitMono
        SAFT24kHz8BitStereo
        SAFT24kHz16BitMono
        SAFT24kHz16BitStereo
        SAFT32kHz8BitMono
        SAFT32kHz8BitStereo
        SAFT32kHz16BitMono
        SAFT32kHz16BitStereo
        SAFT44kHz8BitMono
        SAFT44kHz8BitStereo
        SAFT44kHz16BitMono
        SAFT44kHz16BitStereo
        SAFT48kHz8BitMono
        SAFT48kHz8BitStereo
        SAFT48kHz16BitMono
        SAFT48kHz16BitStereo
    End Enum

    ''' <summary>
    ''' Starts as espeak-ng's own format, 22050 Hz 16-bit mono.
    ''' </summary>
    Public Class SpAudioFormat
        Public Property [Type] As SpeechAudioFormatType = SpeechAudioFormatType.SAFT22kHz16BitMono

        Friend Function Rate() As Integer
            Return New Integer() {8000, 11025, 12000, 16000, 22050, 24000, 32000, 44100, 48000}((Me.Type - 4) \ 4)
        End Function

        Friend Function Bits() As Integer
            If ((Me.Type - 4) And 2) = 0 Then
                Return 8
            End If
            Return 16
        End Function

        Friend Function Channels() As Integer
            Return ((Me.Type - 4) And 1) + 1
        End Function
    End Class

    ''' <summary>
    ''' A WAV file. Opened to create, it gets a header at once, the sound as a voice speaks it, and
    ''' the header sizes at Close.
    ''' </summary>
    Public Class SpFileStream
        Public Property Format As New SpAudioFormat
        Private File_FileStream As FileStream
        Private Created_Boolean As Boolean

        ''' <summary>
        ''' DoEvents is ignored in this stub, so no voice events are ever saved into the file,
        ''' unlike SAPI, where True stores them with the sound.
        ''' </summary>
        Public Sub Open(ByVal FileName As String, Optional ByVal FileMode As SpeechStreamFileMode = SpeechStreamFileMode.SSFMOpenForRead, Optional ByVal DoEvents As Boolean = False)
            SyncLock Me
                Created_Boolean = FileMode >= SpeechStreamFileMode.SSFMCreate
                If Created_Boolean Then
                    File_FileStream = New FileStream(FileName, System.IO.FileMode.Create, FileAccess.ReadWrite, FileShare.Read)
                    File_FileStream.Write(WavHeader(Format.Rate(), Format.Bits(), Format.Channels(), 0), 0, 44)
                    File_FileStream.Flush()
                Else
                    File_FileStream = New FileStream(FileName, System.IO.FileMode.Open, FileAccess.ReadWrite, FileShare.Read)
                End If
            End SyncLock
        End Sub

        ''' <summary>
        ''' Appends sound data; a stream closed meanwhile (a conversion stopped) takes no more.
        ''' </summary>
        Friend Sub WriteData(ByVal Buffer_Bytes() As Byte, ByVal Count_Integer As Integer)
            SyncLock Me
                If File_FileStream IsNot Nothing Then
                    File_FileStream.Seek(0, SeekOrigin.End)
                    File_FileStream.Write(Buffer_Bytes, 0, Count_Integer)
                    File_FileStream.Flush()
                End If
            End SyncLock
        End Sub

        Public Sub Close()
            SyncLock Me
                If Created_Boolean Then
                    File_FileStream.Position = 0
                    File_FileStream.Write(WavHeader(Format.Rate(), Format.Bits(), Format.Channels(), File_FileStream.Length - 44), 0, 44)
                End If
                File_FileStream.Close()
                File_FileStream = Nothing
            End SyncLock
        End Sub
    End Class

    Public Class SpFileStreamClass
        Inherits SpFileStream
    End Class
End Namespace
