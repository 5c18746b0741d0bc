Imports Microsoft.Win32
Imports belnelor.ModuleFirst
Imports System.Runtime.InteropServices


Public Class SelectVoice
    Public TTSv40Index_Integer() As Integer
    ''' <summary>
    ''' SAPI 4 object created in GetEngines40; its modes are numbered from 1, so list position i
    ''' corresponds to mode i + 1.
    ''' </summary>
    Public WithEvents DirectSSv40_00 As ACTIVEVOICEPROJECTLib.DirectSS
    ''' <summary>
    ''' SAPI 5.1 voice object created in GetEngines51 and reused for every voice switch and every
    ''' rate and volume change.
    ''' </summary>
    Public WithEvents SPVoicev51_00 As SpeechLib.SpVoice
    Public Structure POINTAPI
        Dim X As Integer
        Dim Y As Integer
    End Structure
    Private MouseP As POINTAPI
    ''' <summary>
    ''' Win32 call that writes the cursor's screen position into lpPoint; SelectVoice_Load uses it
    ''' to place the form.
    ''' </summary>
    Declare Function GetCursorPos Lib "user32" (ByRef lpPoint As POINTAPI) As Integer
    ''' <summary>
    ''' Speed limits of the currently selected SAPI 4 mode, refreshed each time a mode is selected.
    ''' </summary>
    Public MaxSpeed4_Long As Long
    Public MinSpeed4_Long As Long
    ''' <summary>
    ''' Number of list entries each engine contributed; SAPI 4 entries occupy list positions 0 to
    ''' this count minus 1, and an enumeration error resets it to 0.
    ''' </summary>
    Public TTSv40_CountEngines_Integer As Integer
    Public TTSv51_CountEngines_Integer As Integer
    Public ModeName_String As String
    Public IsInstalledATTNaturalVoice_Boolean As Boolean
    ''' <summary>
    ''' Any error jumps to L0 so the count reads 0, and later code treats SAPI 4 as unavailable.
    ''' </summary>
    Public Sub GetEngines40()
        On Error GoTo L0
        DirectSSv40_00 = New ACTIVEVOICEPROJECTLib.DirectSSClass
        ' Initialized is set before CountEngines and ModeName are read.
        DirectSSv40_00.Initialized = 1
        Dim i As Integer = 0
        TTSv40_CountEngines_Integer = 0
        TTSv40_CountEngines_Integer = DirectSSv40_00.CountEngines
        For i = 1 To TTSv40_CountEngines_Integer
            ModeName_String = DirectSSv40_00.ModeName(i)
            Me.ListBox1.Items.Add(ModeName_String + " (TTS4.0)")
        Next
        Exit Sub
L0:
        TTSv40_CountEngines_Integer = 0
    End Sub
    ''' <summary>
    ''' Maps a position inside the SAPI 5.1 section of the list (list index minus the SAPI 4 count)
    ''' to the index passed to GetVoices.Item.
    ''' </summary>
    Public TTSv51Index_Integer() As Integer
    ''' <summary>
    ''' Must run after GetEngines40 so that SAPI 5.1 entries follow the SAPI 4 ones in the list.
    ''' </summary>
    Public Sub GetEngines51()
        On Error GoTo L0
        SPVoicev51_00 = New SpeechLib.SpVoiceClass
        TTSv51_CountEngines_Integer = 0
        TTSv51_CountEngines_Integer = SPVoicev51_00.GetVoices.Count
        If TTSv51_CountEngines_Integer > 0 Then
            ' ReDim with the count gives indexes 0 through count, one slot more than there are
            ' voices.
            ReDim TTSv51Index_Integer(TTSv51_CountEngines_Integer)

            Dim i1 As Integer = 0
            Dim i0 As Integer = 0
            Dim TokenStr As String
            For Each Token As SpeechLib.ISpeechObjectToken In SPVoicev51_00.GetVoices()
                TokenStr = Token.GetDescription()
                ' Voices whose description starts with the 8-character prefix "ATT DTNV" set
                ' IsInstalledATTNaturalVoice_Boolean.
                If Strings.Left(TokenStr, 8) = "ATT DTNV" Then
                    IsInstalledATTNaturalVoice_Boolean = True
                End If
                Me.ListBox1.Items.Add(TokenStr + " (TTS5.1)")
                ' i0 and i1 advance together, so list entry k of this section maps to voice k.
                TTSv51Index_Integer(i0) = i1
                i1 = i1 + 1
                i0 = i0 + 1
            Next
        End If
        Exit Sub
L0:
        TTSv51_CountEngines_Integer = 0
    End Sub

    ''' <summary>
    ''' Probes a voice by making it current and speaking an empty string with the purge flag; an
    ''' error in either step yields False.
    ''' </summary>
    Private Function isToaddthisTTSv51_XP(ByVal TTSv51_id As Long, ByVal TokenStr As String) As Boolean
        On Error GoTo L0
        SPVoicev51_00.Voice = SPVoicev51_00.GetVoices.Item(TTSv51_id)
        SPVoicev51_00.Speak("", SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        Return True

L0:
        Return False
    End Function
    Private Function isToaddthisTTSv51_Vista(ByVal TTSv51_id As Long, ByVal TokenStr As String) As Boolean
        On Error GoTo L0
        SPVoicev51_00.Voice = SPVoicev51_00.GetVoices.Item(TTSv51_id)
        SPVoicev51_00.Speak("", SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        Return True

L0:
        Return False
    End Function

    ''' <summary>
    ''' 30000 marks "no default found" and is tested below. On Error Resume Next lets later lines
    ''' run even if a step fails.
    ''' </summary>
    Public Sub InitTTSset()
        On Error Resume Next
        Dim i As Integer = 0
        ChangeVoice_TTS_Set.id_UInt16 = 30000
        ' When OS_UInt16 is 2600 the default is searched among SAPI 5.1 labels, otherwise among
        ' SAPI 4 labels.
        Select Case OS_UInt16
            Case 2600 'XP
                For i = 0 To Me.ListBox1.Items.Count - 1
                    If Me.ListBox1.Items(i).ToString = Application_Default_TTS51VoiceLabelText_Str Then
                        ' Converts a list position into a 0-based SAPI 5.1 voice index: with 3
                        ' SAPI 4 entries, list position 4 gives voice 1.
                        ChangeVoice_TTS_Set.id_UInt16 = i - TTSv40_CountEngines_Integer
                        ChangeVoice_TTS_Set.name_String = Application_Default_TTS51VoiceName_Str
                        ChangeVoice_TTS_Set.ver_UInt16 = 51
                        Me.ListBox1.SelectedIndex = i
                        Exit For
                    End If
                Next
            Case Else
                For i = 0 To Me.ListBox1.Items.Count - 1
                    If Me.ListBox1.Items(i).ToString = Application_Default_TTS40VoiceLabelText_Str Then
                        ' SAPI 4 modes are 1-based, so list position 2 gives mode 3.
                        ChangeVoice_TTS_Set.id_UInt16 = i + 1
                        ChangeVoice_TTS_Set.name_String = Application_Default_TTS40VoiceName_Str
                        ChangeVoice_TTS_Set.ver_UInt16 = 40
                        Me.ListBox1.SelectedIndex = i
                        Exit For
                    End If
                Next
        End Select
        If ChangeVoice_TTS_Set.id_UInt16 < 30000 Then
            Select Case ChangeVoice_TTS_Set.ver_UInt16
                Case 40
                    DirectSSv40_00.Select(ChangeVoice_TTS_Set.id_UInt16)
                    ChangeVoice_TTS_Set.rate_Integer = DirectSSv40_00.Speed
                    MinSpeed4_Long = DirectSSv40_00.MinSpeed
                    MaxSpeed4_Long = DirectSSv40_00.MaxSpeed
                    ChangeVoice_TTS_Set.volume_Integer = DirectSSv40_00.VolumeLeft
                Case 51
                    SPVoicev51_00.Voice = SPVoicev51_00.GetVoices.Item(ChangeVoice_TTS_Set.id_UInt16)
                    ' Maps the SAPI 5.1 rate range -10..10 onto 0..100; rate 0 gives 50, rate -2
                    ' gives 40.
                    ChangeVoice_TTS_Set.rate_Integer = SPVoicev51_00.Rate * 5 + 50
                    ChangeVoice_TTS_Set.volume_Integer = 100
            End Select
        Else
            ' No default label matched, so the first list entry is used and its engine version is
            ' parsed from its label.
            Me.ListBox1.SelectedIndex = 0
            ChangeVoice_TTS_Set.name_String = Me.ListBox1.Items.Item(0).ToString
            ' For "Voice (TTS4.0)", Substring from Length-4 takes "4.0", Remove(1, 1) drops the
            ' dot and CInt gives 40; a "(TTS5.1)" label yields 51.
            ChangeVoice_TTS_Set.ver_UInt16 = CInt(ChangeVoice_TTS_Set.name_String.Substring(ChangeVoice_TTS_Set.name_String.Length - 8 + 4, 3).Remove(1, 1))
            ' The suffix " (TTSx.y)" is nine characters, so removing nine leaves the bare name.
            ChangeVoice_TTS_Set.name_String = ChangeVoice_TTS_Set.name_String.Substring(0, ChangeVoice_TTS_Set.name_String.Length - 9)
            Select Case ChangeVoice_TTS_Set.ver_UInt16
                Case 40
                    ChangeVoice_TTS_Set.id_UInt16 = 1
                    DirectSSv40_00.Select(ChangeVoice_TTS_Set.id_UInt16)
                    ChangeVoice_TTS_Set.rate_Integer = DirectSSv40_00.Speed
                    MinSpeed4_Long = DirectSSv40_00.MinSpeed
                    MaxSpeed4_Long = DirectSSv40_00.MaxSpeed
                    ChangeVoice_TTS_Set.volume_Integer = DirectSSv40_00.VolumeLeft
                Case 51
                    ChangeVoice_TTS_Set.id_UInt16 = 0
                    SPVoicev51_00.Voice = SPVoicev51_00.GetVoices.Item(ChangeVoice_TTS_Set.id_UInt16)
                    ChangeVoice_TTS_Set.rate_Integer = SPVoicev51_00.Rate * 5 + 50
                    ChangeVoice_TTS_Set.volume_Integer = 100
            End Select
        End If
        ' The bare name is stored; LoadTTSset rebuilds the full label to find the entry again.
        Me.ListBox1.Text = ChangeVoice_TTS_Set.name_String

    End Sub
    ''' <summary>
    ''' Any non-numeric or out-of-range value, or any runtime error, ends at L1 and falls back to
    ''' InitTTSset.
    ''' </summary>
    Private Sub ReadTTSset()
        On Error GoTo L1
        Dim TTS_Registry As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\GalteZo\MainTTSset", False)
        If TTS_Registry Is Nothing Then
            GoTo L1
        End If
        Dim TTSset_String(5) As String

        ' Values are read as strings so IsNumeric can check them before conversion.
        TTSset_String(0) = CStr(TTS_Registry.GetValue("ver_UInt16"))
        TTSset_String(1) = CStr(TTS_Registry.GetValue("id_UInt16"))
        TTSset_String(2) = CStr(TTS_Registry.GetValue("name_String"))
        TTSset_String(3) = CStr(TTS_Registry.GetValue("volume_Integer"))
        TTSset_String(4) = CStr(TTS_Registry.GetValue("rate_Integer"))
        TTS_Registry.Close()
        If IsNumeric(TTSset_String(0)) = False Then
            GoTo L1
        End If
        If IsNumeric(TTSset_String(1)) = False Then
            GoTo L1
        End If
        ' The name is rejected if it is numeric, the reverse of the other four checks.
        If IsNumeric(TTSset_String(2)) = True Then
            GoTo L1
        End If
        If IsNumeric(TTSset_String(3)) = False Then
            GoTo L1
        End If
        If IsNumeric(TTSset_String(4)) = False Then
            GoTo L1
        End If
        ' Values land in ChangeVoice_TTS_Set before the range checks; if a check fails, InitTTSset
        ' overwrites them.
        ChangeVoice_TTS_Set.ver_UInt16 = CInt(TTSset_String(0))
        ChangeVoice_TTS_Set.id_UInt16 = CInt(TTSset_String(1))
        ChangeVoice_TTS_Set.name_String = TTSset_String(2)
        ChangeVoice_TTS_Set.volume_Integer = CInt(TTSset_String(3))
        ChangeVoice_TTS_Set.rate_Integer = CInt(TTSset_String(4))
        If ChangeVoice_TTS_Set.ver_UInt16 <> 40 And ChangeVoice_TTS_Set.ver_UInt16 <> 51 Then
            GoTo L1
        End If
        ' SAPI 4 ids must lie in 1..count and SAPI 5.1 ids in 0..count-1, matching each engine's
        ' numbering.
        Select Case ChangeVoice_TTS_Set.ver_UInt16
            Case 40
                If TTSv40_CountEngines_Integer < 1 Then
                    GoTo L1
                End If
                If ChangeVoice_TTS_Set.id_UInt16 < 1 Then
                    GoTo L1
                End If
                If ChangeVoice_TTS_Set.id_UInt16 > TTSv40_CountEngines_Integer Then
                    GoTo L1
                End If
            Case 51
                If TTSv51_CountEngines_Integer < 1 Then
                    GoTo L1
                End If
                If ChangeVoice_TTS_Set.id_UInt16 < 0 Then
                    GoTo L1
                End If
                If ChangeVoice_TTS_Set.id_UInt16 >= TTSv51_CountEngines_Integer Then
                    GoTo L1
                End If
        End Select

Exit Sub

L1:
        InitTTSset()


    End Sub
    ''' <summary>
    ''' Creates the key if absent and writes numbers as DWORDs and the name as a string; errors are
    ''' silently dropped.
    ''' </summary>
    Public Sub SaveTTSset()
        On Error GoTo L0
        Dim TTS_Registry As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\GalteZo\MainTTSset")
        TTS_Registry.SetValue("ver_UInt16", ChangeVoice_TTS_Set.ver_UInt16, RegistryValueKind.DWord)
        TTS_Registry.SetValue("id_UInt16", ChangeVoice_TTS_Set.id_UInt16, RegistryValueKind.DWord)
        TTS_Registry.SetValue("name_String", ChangeVoice_TTS_Set.name_String, RegistryValueKind.String)
        TTS_Registry.SetValue("volume_Integer", ChangeVoice_TTS_Set.volume_Integer, RegistryValueKind.DWord)
        TTS_Registry.SetValue("rate_Integer", ChangeVoice_TTS_Set.rate_Integer, RegistryValueKind.DWord)
        TTS_Registry.Close()
        Exit Sub
L0:

    End Sub
    ''' <summary>
    ''' Finds the list entry whose label matches the stored name and version, applies it to the
    ''' engine, and falls back to the first entry if none matches.
    ''' </summary>
    Public Sub LoadTTSset()
        On Error Resume Next
        Dim IsFoundTTS As Integer = 0
        Dim i As Integer
        Dim tmpStr As String
        For i = 0 To Me.ListBox1.Items.Count - 1
            ' Insert(1, ".") turns 40 into "4.0" and 51 into "5.1", so name "Voice A" with version
            ' 51 looks for "Voice A (TTS5.1)".
            If Me.ListBox1.Items(i).ToString = ChangeVoice_TTS_Set.name_String & " (TTS" & Trim(CStr(ChangeVoice_TTS_Set.ver_UInt16)).Insert(1, ".") & ")" Then
                IsFoundTTS = 1
                Exit For
            End If
        Next
        ' With no match, i equals Items.Count after the loop and control drops to L0.
        If IsFoundTTS = 1 Then
            Select Case ChangeVoice_TTS_Set.ver_UInt16
                Case 40
                    If TTSv40_CountEngines_Integer < 1 Then
                        GoTo L0
                    End If
                    ' A SAPI 4 label must sit within the first TTSv40 count positions; otherwise
                    ' the first mode is used.
                    If TTSv40_CountEngines_Integer < i + 1 Or i < 0 Then
                        i = 0
                    End If
                    Me.ListBox1.Text = Me.ListBox1.Items.Item(i)
                    Me.ListBox1.SelectedIndex = i
                    ChangeVoice_TTS_Set.id_UInt16 = i + 1
                    DirectSSv40_00.Select(ChangeVoice_TTS_Set.id_UInt16)
                    ' A stored rate outside the mode's MinSpeed..MaxSpeed is replaced by the
                    ' mode's current speed before being written back.
                    If ChangeVoice_TTS_Set.rate_Integer < DirectSSv40_00.MinSpeed Or ChangeVoice_TTS_Set.rate_Integer > DirectSSv40_00.MaxSpeed Then
                        ChangeVoice_TTS_Set.rate_Integer = DirectSSv40_00.Speed
                    End If
                    DirectSSv40_00.Speed = ChangeVoice_TTS_Set.rate_Integer
                    MaxSpeed4_Long = DirectSSv40_00.MaxSpeed
                    MinSpeed4_Long = DirectSSv40_00.MinSpeed
                    ' Volume is checked against the left channel's limits and then applied to both
                    ' channels.
                    If ChangeVoice_TTS_Set.volume_Integer < DirectSSv40_00.MinVolumeLeft Or ChangeVoice_TTS_Set.volume_Integer > DirectSSv40_00.MaxVolumeLeft Then
                        ChangeVoice_TTS_Set.volume_Integer = DirectSSv40_00.VolumeLeft
                    End If
                    DirectSSv40_00.VolumeLeft = ChangeVoice_TTS_Set.volume_Integer
                    DirectSSv40_00.VolumeRight = ChangeVoice_TTS_Set.volume_Integer
                Case 51
                    If TTSv51_CountEngines_Integer < 1 Then
                        GoTo L0
                    End If
                    ' If the position inside the SAPI 5.1 section falls outside the index table,
                    ' the first SAPI 5.1 entry and voice 0 are used.
                    If i - TTSv40_CountEngines_Integer < TTSv51Index_Integer.GetLowerBound(0) Or i - TTSv40_CountEngines_Integer > TTSv51Index_Integer.GetUpperBound(0) Then
                        i = TTSv40_CountEngines_Integer
                        ChangeVoice_TTS_Set.id_UInt16 = 0
                    Else
                        ChangeVoice_TTS_Set.id_UInt16 = TTSv51Index_Integer(i - TTSv40_CountEngines_Integer)
                    End If
                    Me.ListBox1.Text = Me.ListBox1.Items.Item(i)
                    Me.ListBox1.SelectedIndex = i
                    SPVoicev51_00.Voice = SPVoicev51_00.GetVoices.Item(ChangeVoice_TTS_Set.id_UInt16)
                    ' Stored rate and volume are accepted only within 0..100. Otherwise the
                    ' voice's current value is kept. The rate's 0..100 maps onto the voice's -10..10.
                    If ChangeVoice_TTS_Set.rate_Integer < 0 Or ChangeVoice_TTS_Set.rate_Integer > 100 Then
                        ChangeVoice_TTS_Set.rate_Integer = SPVoicev51_00.Rate * 5 + 50
                    End If
                    ' Integer division truncates: a stored 73 gives 14 - 10 = 4, which reads back
                    ' as 70.
                    SPVoicev51_00.Rate = ChangeVoice_TTS_Set.rate_Integer \ 5 - 10
                    If ChangeVoice_TTS_Set.volume_Integer < 0 Or ChangeVoice_TTS_Set.volume_Integer > 100 Then
                        ChangeVoice_TTS_Set.volume_Integer = SPVoicev51_00.Volume
                    End If
                    SPVoicev51_00.Volume = ChangeVoice_TTS_Set.volume_Integer
            End Select
            Exit Sub
        End If
' Reached when no label matched or an engine count is zero; parses the first list entry the same
' way InitTTSset does.
L0:
        Me.ListBox1.Text = Me.ListBox1.Items.Item(0)
        tmpStr = Me.ListBox1.Text
        tmpStr = tmpStr.Substring(tmpStr.Length() - 8 + 4, 3)
        tmpStr = tmpStr.Remove(1, 1)
        ChangeVoice_TTS_Set.ver_UInt16 = CInt(tmpStr)
        ChangeVoice_TTS_Set.name_String = Me.ListBox1.Text.Substring(0, Me.ListBox1.Text.Length - 9)
        Select Case ChangeVoice_TTS_Set.ver_UInt16
            Case 40
                ChangeVoice_TTS_Set.id_UInt16 = 1
                DirectSSv40_00.Select(ChangeVoice_TTS_Set.id_UInt16)
                ChangeVoice_TTS_Set.rate_Integer = DirectSSv40_00.Speed
                MaxSpeed4_Long = DirectSSv40_00.MaxSpeed
                MinSpeed4_Long = DirectSSv40_00.MinSpeed
                ChangeVoice_TTS_Set.volume_Integer = DirectSSv40_00.VolumeLeft

            Case 51
                ChangeVoice_TTS_Set.id_UInt16 = 0
                SPVoicev51_00.Voice = SPVoicev51_00.GetVoices.Item(ChangeVoice_TTS_Set.id_UInt16)
                ChangeVoice_TTS_Set.rate_Integer = SPVoicev51_00.Rate * 5 + 50
                ChangeVoice_TTS_Set.volume_Integer = SPVoicev51_00.Volume
        End Select

    End Sub

    ''' <summary>
    ''' On Error Resume Next lets later steps run if parsing or an engine call fails.
    ''' </summary>
    Private Sub SelectVoice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next

        ' Version and bare name come from the label suffix, as in InitTTSset.
        ChangeVoice_TTS_Set.ver_UInt16 = CInt(Me.ListBox1.Text.Substring(Me.ListBox1.Text.Length() - 8 + 4, 3).Remove(1, 1))
        ChangeVoice_TTS_Set.name_String = Me.ListBox1.Text.Substring(0, Me.ListBox1.Text.Length - 9)
        Select Case ChangeVoice_TTS_Set.ver_UInt16
            Case 40
                ' List position 0 is mode 1.
                ChangeVoice_TTS_Set.id_UInt16 = Me.ListBox1.SelectedIndex + 1
                DirectSSv40_00.Select(ChangeVoice_TTS_Set.id_UInt16)
                ChangeVoice_TTS_Set.rate_Integer = DirectSSv40_00.Speed
                ChangeVoice_TTS_Set.volume_Integer = DirectSSv40_00.VolumeLeft
                MaxSpeed4_Long = DirectSSv40_00.MaxSpeed
                MinSpeed4_Long = DirectSSv40_00.MinSpeed
            Case 51
                ' Subtracting the SAPI 4 count gives the position inside the SAPI 5.1 section.
                ChangeVoice_TTS_Set.id_UInt16 = TTSv51Index_Integer(Me.ListBox1.SelectedIndex - TTSv40_CountEngines_Integer)
                SPVoicev51_00.Voice = SPVoicev51_00.GetVoices.Item(ChangeVoice_TTS_Set.id_UInt16)
                ' The voice's rate is reset to 0, so the recorded rate becomes (0 + 10) * 5 = 50.
                SPVoicev51_00.Rate = 0
                ChangeVoice_TTS_Set.rate_Integer = (SPVoicev51_00.Rate + 10) * 5
                ChangeVoice_TTS_Set.volume_Integer = SPVoicev51_00.Volume
        End Select


        ' When the command string equals this fixed value and its length is 35, settings are saved
        ' and the main form is not notified.
        If Command_String = "215C16F7337A4F609D5B36E09D06A915_01" And CommandLen_Integer = 35 Then
            SaveTTSset()
            Exit Sub
        End If
        ' Otherwise the main form refreshes its voice label only if the version or id differs from
        ' Form1_TTS_Set.
        If Form1_TTS_Set.ver_UInt16 <> ChangeVoice_TTS_Set.ver_UInt16 Or Form1_TTS_Set.id_UInt16 <> ChangeVoice_TTS_Set.id_UInt16 Then
            MainForm.SetLabelTTSName()
        End If
    End Sub

    ''' <summary>
    ''' Sizes the list to its widest label, then places the form beside the cursor.
    ''' </summary>
    Private Sub SelectVoice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        If Me.ListBox1.Items.Count > 0 Then
            ' LabelLen serves as a ruler: each item is put into it and its width read, with w1(0)
            ' holding the running maximum.
            Me.LabelLen.Font() = Me.ListBox1.Font()
            Dim i As Integer
            Dim w1(Me.ListBox1.Items.Count - 1) As Integer
            i = 0
            Me.LabelLen.Text = Me.ListBox1.Items(i).ToString
            w1(i) = Me.LabelLen.Size.Width
            For i = 1 To Me.ListBox1.Items.Count - 1
                Me.LabelLen.Text = Me.ListBox1.Items(i).ToString
                w1(i) = Me.LabelLen.Width
                If w1(i) > w1(0) Then
                    w1(0) = w1(i)
                End If
            Next
            ' Adds 20 pixels of margin to the list and 6 to the form.
            Me.ListBox1.Width = w1(0) + 20
            Me.Width = Me.ListBox1.Width + 6

        End If
        ' The form goes above and left of the cursor when it fits; otherwise its edge sits at the
        ' cursor. With cursor x 100 and width 300, x is -200, so Left becomes 100.
        GetCursorPos(MouseP)
        Dim x As Integer = MouseP.X - Me.Width
        If x > 0 Then
            Me.Left = x
        Else
            Me.Left = x + Me.Width
        End If

        Dim y As Integer = MouseP.Y - Me.Height
        If y > 0 Then
            Me.Top = y
        Else
            Me.Top = y + Me.Height
        End If


    End Sub

    ''' <summary>
    ''' When OS_UInt16 is 2600, three specific labels show a message and keep the form open; any
    ''' other choice closes the form, which runs SelectVoice_FormClosing to record it.
    ''' </summary>
    Private Sub ListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        If OS_UInt16 = 2600 Then
            If Me.ListBox1.Text = SelectVoice_Msg_ListBox1_Click_001_Str Then
                MessageBox.Show(SelectVoice_Msg_ListBox1_Click_000_Str + " " + SelectVoice_Msg_ListBox1_Click_001_Str, MyApp.Msg_BoxTitle_String)
                Exit Sub
            End If
            If Me.ListBox1.Text = SelectVoice_Msg_ListBox1_Click_002_Str Then
                MessageBox.Show(SelectVoice_Msg_ListBox1_Click_000_Str + " " + SelectVoice_Msg_ListBox1_Click_002_Str, MyApp.Msg_BoxTitle_String)
                Exit Sub
            End If
            If Me.ListBox1.Text = SelectVoice_Msg_ListBox1_Click_003_Str Then
                MessageBox.Show(SelectVoice_Msg_ListBox1_Click_000_Str + " " + SelectVoice_Msg_ListBox1_Click_003_Str, MyApp.Msg_BoxTitle_String)
                Exit Sub
            End If
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Engines must be listed before the settings code runs, because every later step indexes
    ''' ListBox1 and uses the engine counts.
    ''' </summary>
    Public Sub LoadTTS()
        GetEngines40()
        GetEngines51()
        ' With no engine of either kind, the user is offered a download page and the application
        ' exits.
        If TTSv40_CountEngines_Integer + TTSv51_CountEngines_Integer < 1 Then
            Dim msgStr As String = SelectVoice_Msg_LoadTTS_01_Str & " " & MyApp.AppURL_String & " " & SelectVoice_Msg_LoadTTS_02_Str
            Dim rst As DialogResult = MessageBox.Show(msgStr, MyApp.AppName_String, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If rst = Windows.Forms.DialogResult.Yes Then
                System.Diagnostics.Process.Start(MyApp.AppURL_String & "/redirector/downloadfreetts.html")
            End If
            MainForm.ExitThisApp()
        End If
        ' The key is opened only to test that it exists; ReadTTSset reopens it and falls back to
        ' InitTTSset on bad data.
        Dim TTS_Registry As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\GalteZo\MainTTSset", False)
        If TTS_Registry Is Nothing Then
            InitTTSset()
        Else
            TTS_Registry.Close()
            ReadTTSset()
        End If
        ' Whichever path chose the settings, LoadTTSset applies them to the engine.
        LoadTTSset()

    End Sub

    ''' <summary>
    ''' Enter and Space act like a click.
    ''' </summary>
    Private Sub ListBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Space Then
            ListBox1_Click(Me.ListBox1, New System.EventArgs())
        End If
    End Sub
End Class
