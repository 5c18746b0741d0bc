' SlideReadAloud shows and speaks the lines of a word-list file one by one.
Public Class SlideTests

    Private Function WordFile(ByVal ParamArray Lines_String() As String) As String
        Dim File_String As String = Path.Combine(Path.GetTempPath(), "words" & Guid.NewGuid.ToString("N") & ".txt")
        File.WriteAllLines(File_String, Lines_String)
        Return File_String
    End Function

    <Fact>
    Public Sub FiveLinesAreShownAndSpokenInOrder()
        ' A fresh sound folder for each run is handed to the program through the environment
        ' variable, so the .wav count below sees only this slide's speech.
        Dim Sound_String As String = Path.Combine(Path.GetTempPath(), "slide" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Sound_String)
        Environment.SetEnvironmentVariable("BELNELOR_SOUND_DIR", Sound_String)
        ' The voice index is looked up by description among the installed voices, so id_UInt16
        ' matches the named voice's position on this machine; if no description matches, id_UInt16
        ' keeps whatever value it had before.
        Dim Voices As SpeechLib.ISpeechObjectTokens = New SpeechLib.SpVoiceClass().GetVoices()
        belnelor.Form1_TTS_Set.ver_UInt16 = 51
        belnelor.Form1_TTS_Set.name_String = "eSpeak-EN"
        For i As Integer = 0 To Voices.Count - 1
            If Voices.Item(i).GetDescription() = "eSpeak-EN" Then belnelor.Form1_TTS_Set.id_UInt16 = i
        Next
        belnelor.Form1_TTS_Set.rate_Integer = 50
        belnelor.Form1_TTS_Set.volume_Integer = 100
        Dim f As New belnelor.SlideReadAloud
        f.Show()
        ' The third line is empty and must not become a slide, so six lines give the five words
        ' expected at the end.
        f.TextBoxFileName.Text = WordFile("one", "two", "", "three", "four", "five")
        f.CheckBoxRandom.Checked = False
        ' The scroll value sets the slide interval (SettingsSurviveARestart checks that 7 gives
        ' 7000 ms), and 1 keeps five words well inside the 30-second limit below.
        f.HScrollBar1.Value = 1
        f.ButtonBegin.PerformClick()
        ' Begin puts up the first word at once, so the list starts with it. The loop pumps
        ' messages so the timer can fire, polls every 20 ms, and gives up after 30 seconds or once
        ' five words are seen.
        Dim Shown_List As New List(Of String) From {f.LabelWord.Text}
        Dim Until_Date As Date = Now.AddSeconds(30)
        Do While Shown_List.Count < 5 And Now < Until_Date
            Application.DoEvents()
            Threading.Thread.Sleep(20)
            ' A word is added only when the text differs from the last one recorded, so a word
            ' seen on many polls counts once; two equal words in a row would merge into one.
            If f.LabelWord.Text <> Shown_List(Shown_List.Count - 1) Then Shown_List.Add(f.LabelWord.Text)
        Loop
        ' The fifth word is spoken before the slide is stopped.
        Threading.Thread.Sleep(800)
        f.ButtonStop.PerformClick()
        Assert.Equal(New String() {"one", "two", "three", "four", "five"}, Shown_List.ToArray())
        ' Each spoken word writes one .wav, so five words give five files.
        Assert.Equal(5, Directory.GetFiles(Sound_String, "*.wav").Length)
        Assert.Contains("eSpeak-EN", f.LabelCurrentVoice.Text)
        f.Close()
        ' Clearing the variable keeps later tests from writing sound into this test's folder.
        Environment.SetEnvironmentVariable("BELNELOR_SOUND_DIR", Nothing)
    End Sub

    <Fact>
    Public Sub NextPreviousMoveByOneAndFullWindowFollowsTheSlide()
        belnelor.Form1_TTS_Set.ver_UInt16 = 0
        Dim f As New belnelor.SlideReadAloud
        f.Show()
        f.TextBoxFileName.Text = WordFile("a", "b", "c")
        f.CheckBoxRandom.Checked = False
        f.CheckBoxFullWindow.Checked = True
        ' The label's bounds before Begin, so the test can check that Stop puts it back exactly
        ' where it was.
        Dim Bounds_Rectangle As System.Drawing.Rectangle = f.LabelWord.Bounds
        f.ButtonBegin.PerformClick()
        ' Full window docks the label over the whole form while the slide runs.
        Assert.Equal(DockStyle.Fill, f.LabelWord.Dock)
        Assert.Equal("a", f.LabelWord.Text)
        f.ButtonNext.PerformClick()
        Assert.Equal("b", f.LabelWord.Text)
        ' Previous wraps around: from "b", two steps back go to "a" and then to the last line,
        ' "c"; Next from "c" wraps to "a".
        f.ButtonPrevious.PerformClick()
        f.ButtonPrevious.PerformClick()
        Assert.Equal("c", f.LabelWord.Text)
        f.ButtonNext.PerformClick()
        Assert.Equal("a", f.LabelWord.Text)
        f.ButtonStop.PerformClick()
        Assert.Equal(DockStyle.None, f.LabelWord.Dock)
        Assert.Equal(Bounds_Rectangle, f.LabelWord.Bounds)
        f.Close()
    End Sub

    <Fact>
    Public Sub DoubleClickBackFromTheFullWindowShowsTheButtons()
        belnelor.Form1_TTS_Set.ver_UInt16 = 0
        Dim f As New belnelor.SlideReadAloud
        f.Show()
        ' Both sizes are taken before Full window, to compare after leaving it.
        Dim Client_Size As System.Drawing.Size = f.ClientSize
        Dim Label_Size As System.Drawing.Size = f.LabelWord.ClientSize
        f.TextBoxFileName.Text = WordFile("a")
        f.CheckBoxFullWindow.Checked = True
        f.ButtonBegin.PerformClick()
        ' The condition never becomes true, so Pump waits out its whole limit and the full-window
        ' layout settles before the double-click.
        MainFormTests.Pump(Function() False, 1)
        ' The double-click handler is private, so it is called through reflection with the label
        ' as sender, as a real double-click would raise it.
        GetType(belnelor.SlideReadAloud).GetMethod("LabelWord_DoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {f.LabelWord, EventArgs.Empty})
        MainFormTests.Pump(Function() False, 1)
        ' The label's own window on screen (not only its Bounds) has its old size again.
        Dim Geometry_Process As Process = Process.Start(New ProcessStartInfo("xdotool", "getwindowgeometry " & f.LabelWord.Handle.ToInt64()) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The tool's Geometry line for the label's window id must show the client size taken
        ' before Full window.
        Assert.Contains("Geometry: " & Label_Size.Width & "x" & Label_Size.Height, Geometry_Process.StandardOutput.ReadToEnd())
        Assert.Equal(Client_Size, f.ClientSize)
        f.Close()
    End Sub

    <Fact>
    Public Sub RandomVisitsEveryLineOncePerRound()
        belnelor.Form1_TTS_Set.ver_UInt16 = 0
        Dim Lines_String() As String = {"l1", "l2", "l3", "l4", "l5", "l6", "l7"}
        Dim f As New belnelor.SlideReadAloud
        f.Show()
        f.TextBoxFileName.Text = WordFile(Lines_String)
        f.CheckBoxRandom.Checked = True
        f.ButtonBegin.PerformClick()
        ' Three rounds of seven Next clicks. Sorted, each round must equal the line list, which is
        ' already in order, so within a round every line appears exactly once.
        For Round_Integer As Integer = 1 To 3
            Dim Round_List As New List(Of String)
            For i As Integer = 1 To Lines_String.Length
                ' The shown word is recorded before Next, so a round starts with the word that
                ' Begin or the previous round's last Next put up.
                Round_List.Add(f.LabelWord.Text)
                f.ButtonNext.PerformClick()
            Next
            Round_List.Sort()
            Assert.Equal(Lines_String, Round_List.ToArray())
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub MissingAndEmptyFilesGiveTheirMessages()
        ' The message texts are set at the indices the program reads, so the returned messages can
        ' be compared with fixed text.
        belnelor.z(belnelor.does_not_exist_Please_check_it_Integer) = "does not exist. Please check it."
        belnelor.z(belnelor.is_empty_Integer) = "is empty"
        Dim f As New belnelor.SlideReadAloud
        Dim Missing_String As String = Path.Combine(Path.GetTempPath(), "nowords" & Guid.NewGuid.ToString("N") & ".txt")
        ' LoadWords returns the path, a space and the message, or an empty string when the file
        ' loads.
        Assert.Equal(Missing_String & " does not exist. Please check it.", f.LoadWords(Missing_String))
        ' One empty line plus one line of only spaces counts as an empty file, so blank lines are
        ' not words.
        Dim Empty_String As String = WordFile("", "   ")
        Assert.Equal(Empty_String & " is empty", f.LoadWords(Empty_String))
        Assert.Equal("", f.LoadWords(WordFile("word")))
        ' This form was never shown, so it is disposed instead of closed.
        f.Dispose()
    End Sub

    <Fact>
    Public Sub SettingsSurviveARestart()
        Dim f As New belnelor.SlideReadAloud
        f.Show()
        f.TextBoxFileName.Text = "/tmp/kept.txt"
        f.HScrollBar1.Value = 7
        f.CheckBoxRandom.Checked = True
        f.CheckBoxFullWindow.Checked = True
        f.LabelWord.BackColor = System.Drawing.Color.Yellow
        f.LabelWord.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        ' Closing saves the settings, and the second new form must load them all back.
        f.Close()
        Dim g As New belnelor.SlideReadAloud
        g.Show()
        Assert.Equal("/tmp/kept.txt", g.TextBoxFileName.Text)
        Assert.Equal(7, g.HScrollBar1.Value)
        ' The interval is the scroll value times 1000: 7 gives 7000 ms.
        Assert.Equal(7000, g.TimerSlide.Interval)
        Assert.True(g.CheckBoxRandom.Checked)
        Assert.True(g.CheckBoxFullWindow.Checked)
        ' Colours are compared by ARGB because Color equality also compares names, and
        ' Color.Yellow is a named colour while the loaded one need not be.
        Assert.Equal(System.Drawing.Color.Yellow.ToArgb, g.LabelWord.BackColor.ToArgb)
        Assert.Equal(20.0!, g.LabelWord.Font.Size)
        Assert.True(g.LabelWord.Font.Bold)
        g.Close()
    End Sub

End Class
