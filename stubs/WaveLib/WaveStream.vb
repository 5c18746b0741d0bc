' Stand-in for the WaveLib library (reading WAV files): reads the RIFF file itself.
Namespace WaveLib
    ''' <summary>
    ''' The PCM format of a WAV file, from its "fmt " chunk.
    ''' </summary>
    Public Class WaveFormat
        Public nChannels As Short
        Public nSamplesPerSec As Integer
        Public wBitsPerSample As Short
    End Class

    ''' <summary>
    ''' Opens a WAV file and reads the sample bytes of its "data" chunk; Length is that chunk's size.
    ''' Chunks other than "fmt " and "data" are skipped.
    ''' </summary>
    Public Class WaveStream
        Public Format As New WaveFormat
        Public Length As Long
        Private Wav_BinaryReader As BinaryReader
        Private Remaining_Int64 As Long

        Public Sub New(ByVal FileName_String As String)
            Wav_BinaryReader = New BinaryReader(New FileStream(FileName_String, FileMode.Open, FileAccess.Read))
            ' "RIFF", the RIFF size and "WAVE".
            Wav_BinaryReader.ReadBytes(12)
            Dim ChunkId_String As String
            Dim ChunkSize_Int64 As Long
            Do
                ChunkId_String = System.Text.Encoding.ASCII.GetString(Wav_BinaryReader.ReadBytes(4))
                ChunkSize_Int64 = Wav_BinaryReader.ReadUInt32()
                If ChunkId_String = "data" Then
                    Exit Do
                ElseIf ChunkId_String = "fmt " Then
                    Wav_BinaryReader.ReadInt16()
                    Format.nChannels = Wav_BinaryReader.ReadInt16()
                    Format.nSamplesPerSec = Wav_BinaryReader.ReadInt32()
                    ' Byte rate and block align.
                    Wav_BinaryReader.ReadBytes(6)
                    Format.wBitsPerSample = Wav_BinaryReader.ReadInt16()
                    ChunkSize_Int64 = ChunkSize_Int64 - 16
                End If
                ' Chunks are padded to an even size.
                Wav_BinaryReader.BaseStream.Seek(ChunkSize_Int64 + (ChunkSize_Int64 Mod 2), SeekOrigin.Current)
            Loop
            Length = ChunkSize_Int64
            Remaining_Int64 = Length
        End Sub

        ''' <summary>
        ''' Reads up to Count_Integer sample bytes; returns 0 at the end of the data.
        ''' </summary>
        Public Function Read(ByVal Buffer_Byte() As Byte, ByVal Index_Integer As Integer, ByVal Count_Integer As Integer) As Integer
            Read = Wav_BinaryReader.Read(Buffer_Byte, Index_Integer, CInt(Math.Min(Count_Integer, Remaining_Int64)))
            Remaining_Int64 = Remaining_Int64 - Read
        End Function

        Public Sub Close()
            Wav_BinaryReader.Close()
        End Sub
    End Class
End Namespace
