' Stand-in for the MP3MMedia library (MP3 writing): hands on to Debian's libmp3lame.
Namespace MP3MMedia
    ''' <summary>
    ''' The PCM format of the WAV data to encode and the MP3 bit rate in kbps.
    ''' </summary>
    Public Class Mp3WriterConfig
        Public Format As WaveLib.WaveFormat
        Public BitRate_UInt16 As UInt16

        Public Sub New(ByVal Format_WaveFormat As WaveLib.WaveFormat, ByVal BitRate_UInt16 As UInt16)
            Format = Format_WaveFormat
            Me.BitRate_UInt16 = BitRate_UInt16
        End Sub
    End Class

    ''' <summary>
    ''' Encodes 16-bit PCM bytes written to it as constant bit rate MP3 into a stream, starting at
    ''' the stream's current position (after any ID3v2 tag already there). Close writes the
    ''' encoder's Info frame over the first frame, so decoders know the exact length.
    ''' </summary>
    Public Class Mp3Writer
        <System.Runtime.InteropServices.DllImport("libmp3lame.so.0")> Private Shared Function lame_init() As IntPtr
        End Function
        <System.Runtime.InteropServices.DllImport("libmp3lame.so.0")> Private Shared Function lame_set_in_samplerate(ByVal gfp As IntPtr, ByVal value As Integer) As Integer
        End Function
        <System.Runtime.InteropServices.DllImport("libmp3lame.so.0")> Private Shared Function lame_set_num_channels(ByVal gfp As IntPtr, ByVal value As Integer) As Integer
        End Function
        <System.Runtime.InteropServices.DllImport("libmp3lame.so.0")> Private Shared Function lame_set_brate(ByVal gfp As IntPtr, ByVal value As Integer) As Integer
        End Function
        <System.Runtime.InteropServices.DllImport("libmp3lame.so.0")> Private Shared Function lame_init_params(ByVal gfp As IntPtr) As Integer
        End Function
        <System.Runtime.InteropServices.DllImport("libmp3lame.so.0")> Private Shared Function lame_encode_buffer(ByVal gfp As IntPtr, ByVal left() As Short, ByVal right() As Short, ByVal samples As Integer, ByVal mp3buf() As Byte, ByVal mp3buf_size As Integer) As Integer
        End Function
        <System.Runtime.InteropServices.DllImport("libmp3lame.so.0")> Private Shared Function lame_encode_buffer_interleaved(ByVal gfp As IntPtr, ByVal pcm() As Short, ByVal samples As Integer, ByVal mp3buf() As Byte, ByVal mp3buf_size As Integer) As Integer
        End Function
        <System.Runtime.InteropServices.DllImport("libmp3lame.so.0")> Private Shared Function lame_encode_flush(ByVal gfp As IntPtr, ByVal mp3buf() As Byte, ByVal size As Integer) As Integer
        End Function
        <System.Runtime.InteropServices.DllImport("libmp3lame.so.0")> Private Shared Function lame_get_lametag_frame(ByVal gfp As IntPtr, ByVal buffer() As Byte, ByVal size As IntPtr) As IntPtr
        End Function
        <System.Runtime.InteropServices.DllImport("libmp3lame.so.0")> Private Shared Function lame_close(ByVal gfp As IntPtr) As Integer
        End Function

        Private Lame_IntPtr As IntPtr
        Private Out_Stream As Stream
        Private AudioStart_Int64 As Long
        Private Channels_Integer As Integer

        Public Sub New(ByVal Out_Stream As Stream, ByVal Config_Mp3WriterConfig As Mp3WriterConfig)
            Me.Out_Stream = Out_Stream
            AudioStart_Int64 = Out_Stream.Position
            Channels_Integer = Config_Mp3WriterConfig.Format.nChannels
            Lame_IntPtr = lame_init()
            lame_set_in_samplerate(Lame_IntPtr, Config_Mp3WriterConfig.Format.nSamplesPerSec)
            lame_set_num_channels(Lame_IntPtr, Channels_Integer)
            lame_set_brate(Lame_IntPtr, Config_Mp3WriterConfig.BitRate_UInt16)
            lame_init_params(Lame_IntPtr)
        End Sub

        ''' <summary>
        ''' Count must hold whole sample frames (2 bytes per channel).
        ''' </summary>
        Public Sub Write(ByVal Buffer_Byte() As Byte, ByVal Index_Integer As Integer, ByVal Count_Integer As Integer)
            Dim Pcm_Short(Count_Integer \ 2 - 1) As Short
            System.Buffer.BlockCopy(Buffer_Byte, Index_Integer, Pcm_Short, 0, Count_Integer)
            Dim Samples_Integer As Integer = Pcm_Short.Length \ Channels_Integer
            Dim Mp3_Byte(Samples_Integer + Samples_Integer \ 4 + 7200) As Byte
            Dim Mp3Length_Integer As Integer
            If Channels_Integer = 1 Then
                Mp3Length_Integer = lame_encode_buffer(Lame_IntPtr, Pcm_Short, Pcm_Short, Samples_Integer, Mp3_Byte, Mp3_Byte.Length)
            Else
                Mp3Length_Integer = lame_encode_buffer_interleaved(Lame_IntPtr, Pcm_Short, Samples_Integer, Mp3_Byte, Mp3_Byte.Length)
            End If
            Out_Stream.Write(Mp3_Byte, 0, Mp3Length_Integer)
        End Sub

        ''' <summary>
        ''' Flushes the encoder, writes the Info frame at the start of the audio and closes the stream.
        ''' </summary>
        Public Sub Close()
            Dim Mp3_Byte(7199) As Byte
            Out_Stream.Write(Mp3_Byte, 0, lame_encode_flush(Lame_IntPtr, Mp3_Byte, Mp3_Byte.Length))
            Dim Tag_Byte(7199) As Byte
            Dim TagLength_Integer As Integer = lame_get_lametag_frame(Lame_IntPtr, Tag_Byte, New IntPtr(Tag_Byte.Length)).ToInt32()
            Out_Stream.Position = AudioStart_Int64
            Out_Stream.Write(Tag_Byte, 0, TagLength_Integer)
            lame_close(Lame_IntPtr)
            Out_Stream.Close()
        End Sub
    End Class
End Namespace
