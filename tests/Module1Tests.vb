Imports belnelor

' Module1's rules that the program rests on, through the program's own code.
Public Class Module1Tests

    <Fact>
    Public Sub TimeAndPathAndDigitRules()
        ' 3725 seconds = 1 h (3600) + 2 min (120) + 5 s, each part written with two digits.
        Assert.Equal("01:02:05", Module1.GetTimeStr(3725))
        ' The folder part is returned without its trailing backslash.
        Assert.Equal("C:\a", Module1.GetPathFromFullPath("C:\a\b.txt"))
        ' A name with no backslash gives an empty folder part.
        Assert.Equal("", Module1.GetPathFromFullPath("name.txt"))
        ' Full-width digits become ASCII digits; other characters are left unchanged.
        Assert.Equal("123a", Module1.ReplaceChineseDoubleByteNumeric("１２３a"))
    End Sub

    <Fact>
    Public Sub RatioBandFollowsTheRateControl()
        ' The 21 points are passed as 0..20, so the returned value is the index of the point
        ' chosen.
        Dim Points() As Integer = Enumerable.Range(0, 21).ToArray()
        MainFormTests.Forms.MainForm.NumericUpDownRate.Minimum = 0
        ' This range is left on the shared main form, which later tests also use.
        MainFormTests.Forms.MainForm.NumericUpDownRate.Maximum = 100
        ' Pairs of (rate, expected point). All four match rate \ 5; for example, 37 \ 5 = 7 and
        ' 100 \ 5 = 20.
        For Each Case_Integer() As Integer In {New Integer() {4, 0}, New Integer() {37, 7}, New Integer() {99, 19}, New Integer() {100, 20}}
            MainFormTests.Forms.MainForm.NumericUpDownRate.Value = Case_Integer(0)
            Assert.Equal(Case_Integer(1), Module1.GetWavTextRatio_21Points(Points(0), Points(1), Points(2), Points(3), Points(4), Points(5), Points(6), Points(7), Points(8), Points(9), Points(10), Points(11), Points(12), Points(13), Points(14), Points(15), Points(16), Points(17), Points(18), Points(19), Points(20)))
        Next
        ChangeVoice_TTS_Set.ver_UInt16 = 51
        ' An unknown 5.1 voice name gives 10000.
        Assert.Equal(10000, Module1.GetWavTextRatio("no such voice (TTS5.1)"))
    End Sub

    <Fact>
    Public Sub Id3TagsFrameTheMp3()
        Dim File_String As String = Path.Combine(Path.GetTempPath(), "tag" & Guid.NewGuid.ToString("N") & ".mp3")
        ' The file does not exist yet; the head call creates it at exactly 4096 bytes, beginning
        ' with "ID3".
        Module1.AddMp3ID3TagHead(File_String, "ABCDEFGHIJKL", "www.speakapp.exam", "2009")
        Dim Head_Byte() As Byte = File.ReadAllBytes(File_String)
        Assert.Equal(4096, Head_Byte.Length)
        Assert.Equal("ID3", System.Text.Encoding.ASCII.GetString(Head_Byte, 0, 3))
        ' The end call appends exactly 128 bytes: "TAG", then the title, and the last byte is 12.
        Module1.AddMp3ID3TagEnd(File_String, "ABCDEFGHIJKL", "www.speakapp.examp", "2009")
        Dim All_Byte() As Byte = File.ReadAllBytes(File_String)
        Assert.Equal(4096 + 128, All_Byte.Length)
        Assert.Equal("TAGABCDEFGHIJKL", System.Text.Encoding.ASCII.GetString(All_Byte, 4096, 15))
        Assert.Equal(12, All_Byte(All_Byte.Length - 1))
        File.Delete(File_String)
    End Sub
End Class
