' Main window of a text-to-speech program: it reads the text box aloud through a SAPI 5.1 voice
' (SpVoiceV5) or a SAPI 4.0 voice (DirectSSv40_01), converts text to WAV or MP3 files, sounds a
' spoken alarm clock, and reacts to hotkeys, the clipboard and window messages from other
' programs. A reading runs ButtonSpeak_Click, StartReading, SpeakNext, then the voice's end event
' and SpeakEnded, which repeats the text, moves to the next paragraph or list file, or runs the
' after-reading action. A conversion runs ConvertText, SaveTextAsSoundFile, then two timers, and
' ends in EndConvert, which raises SoundFileSaved. SpeakState_UInt16 and the current voice in
' Form1_TTS_Set are shared by reading, alarm, hotkeys and file lists, and a paused reading is
' resumed after an alarm. Settings come from the registry in MainForm_Load, language before alarm,
' and are written back by ExitThisApp.
Imports System.IO
Imports System.Runtime.InteropServices

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents PanelButtons As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LabelVolume As System.Windows.Forms.Label
    Friend WithEvents LabelRate As System.Windows.Forms.Label
    Friend WithEvents LabelElapsedTime As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonConvert As System.Windows.Forms.Button
    Friend WithEvents ButtonSpeak As System.Windows.Forms.Button
    Friend WithEvents ButtonStop As System.Windows.Forms.Button
    Friend WithEvents AppNotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents NumericUpDownVolume As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBoxSelectVoice As System.Windows.Forms.ComboBox
    Friend WithEvents ContextMenuStripTextBox1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem_Open As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Cut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_SelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_ConvertSelectedText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Clipboard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_TextBox1BackColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_TextBox1Font As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Its Tick handler compares the alarm settings in sTime with the current minute and starts the
    ''' ring and spoken sentence.
    ''' </summary>
    Friend WithEvents TimerAlarmClock As System.Windows.Forms.Timer
    ''' <summary>
    ''' One-shot timer: Load switches it on, and its Tick handler switches it off before restoring
    ''' the saved window bounds.
    ''' </summary>
    Friend WithEvents TimerLoadMainFormSet As System.Windows.Forms.Timer
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents LabelVoiceName As System.Windows.Forms.Label
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    ''' <summary>
    ''' Its Enabled state is the sign that a conversion is running: ConvertText refuses a second one
    ''' and ButtonConvert_Click turns into Stop while it is on.
    ''' </summary>
    Friend WithEvents TimerMonitorWavFile As System.Windows.Forms.Timer
    Friend WithEvents ButtonOpen As System.Windows.Forms.Button
    ''' <summary>
    ''' Updates the elapsed time and the progress bar while the voice is still writing the WAV file.
    ''' </summary>
    Friend WithEvents TimerMonitorWavFileSize As System.Windows.Forms.Timer
    ''' <summary>
    ''' Its Visible state is the sign that an alarm is sounding: TimerAlarmClock_Tick starts no new
    ''' alarm and SayTimeEnd does nothing while it is hidden.
    ''' </summary>
    Friend WithEvents ButtonStopAlarmClock As System.Windows.Forms.Button
    ''' <summary>
    ''' Refreshes the text length label and, while a reading runs, the elapsed reading time.
    ''' </summary>
    Friend WithEvents TimerTextBoxLength As System.Windows.Forms.Timer
    Friend WithEvents LabelTextBoxLength As System.Windows.Forms.Label
    ''' <summary>
    ''' Polls the install key for a text file left to be read aloud; see TimerIERightClick_Tick.
    ''' </summary>
    Friend WithEvents TimerIERightClick As System.Windows.Forms.Timer
    ''' <summary>
    ''' Hidden browser that loads the version page; its DocumentCompleted handler decides whether
    ''' the new version link shows.
    ''' </summary>
    Friend WithEvents WebBrowserUpdate As System.Windows.Forms.WebBrowser
    Friend WithEvents LabelDeclare As System.Windows.Forms.Label
    Friend WithEvents TimerAdsShow As System.Windows.Forms.Timer
    ''' <summary>
    ''' Shows the ad page whose name WebBrowserAdsCheck has fetched; it stays hidden until it has an
    ''' address.
    ''' </summary>
    Friend WithEvents WebBrowserAds As System.Windows.Forms.WebBrowser
    ''' <summary>
    ''' Loads the ad set page once; its text names the page WebBrowserAds then opens.
    ''' </summary>
    Friend WithEvents WebBrowserAdsCheck As System.Windows.Forms.WebBrowser
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Exit As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The repeat count is read again at the end of each reading, so changing it during a reading
    ''' takes effect at the next end.
    ''' </summary>
    Friend WithEvents NumericUpDownSpeakTimes As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelTimes As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem_Speak As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Stop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_SpeakParagraphCircularly As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_ConvertParagraphCircularly As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBoxLogo As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabelNewVersion As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TimerCheckUpdate As System.Windows.Forms.Timer
    Friend WithEvents PictureBoxOS As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripMenuItem_SpeakFilesList As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Shows the file of the list being read; Stop and the end of the list empty it.
    ''' </summary>
    Friend WithEvents LabelSpeakFilesListFileName As System.Windows.Forms.Label
    Friend WithEvents MainForm_MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MainForm_MenuStrip1_File As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_File_Open As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_File_Convert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_File_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_SelectVoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_Speak As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_Settings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_Help_Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_Help_HelpOnline As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_Help_Forum As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_Help_Website As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_Help_About As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_SelectVoice_SelectVoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_SelectVoice_DownLoadTTS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_Settings_MonitorClipboard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_Settings_ShutDown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_Settings_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MainForm_MenuStrip1_Settings_Options As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_Speak_Speak As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_Speak_Stop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_File_ConvertSelectedText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_File_ConvertParagraphCircularly As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_Speak_SpeakParagraphCircularly As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_Speak_SpeakFilesList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_File_Cut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_File_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_File_Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_File_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_File_SelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MainForm_MenuStrip1_Settings_SetAlarmClock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_File_TextFiles2SoundFiles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_File_Wav2Mp3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MainForm_MenuStrip1_Settings_TextBox1BackColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_Settings_TextBox1Font As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_Speak_SlideSpeakWords As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_File_SaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MainForm_MenuStrip1_Settings_AutoStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_Buy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonSelectVoice As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The click handler takes the language name from the end of each item's Name, so renaming an
    ''' item changes the language it selects.
    ''' </summary>
    Friend WithEvents MainForm_MenuStrip1_LanguageUI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_ChineseSimplified As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_ChineseTraditional As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Dutch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_English As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_French As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_German As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Italian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Japanese As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Spanish As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Bulgarian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Romanian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Portuguese As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Croatian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Czech As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Greek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Polish As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Norwegian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Lithuanian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Latvian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Korean As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Swedish As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Danish As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Finnish As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Ukrainian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Slovak As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Slovenian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Russian As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Filipino As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainForm_MenuStrip1_LanguageUI_Indonesian As System.Windows.Forms.ToolStripMenuItem

#Region " Shut down the computer with the Windows NT/2000 "
    ''' <summary>
    ''' Gives the handle of this process that Shut_Down passes to OpenProcessToken.
    ''' </summary>
    <DllImport("kernel32.dll", ExactSpelling:=True)> _
    Friend Shared Function GetCurrentProcess() As IntPtr
    End Function
    ''' <summary>
    ''' Opens this process's access token with the rights in acc and returns its handle through
    ''' phtok; Shut_Down needs the token to switch on the shut down privilege.
    ''' </summary>
    <DllImport("advapi32.dll", ExactSpelling:=True, SetLastError:=True)> _
    Friend Shared Function OpenProcessToken(ByVal h As IntPtr, ByVal acc As Integer, ByRef phtok As IntPtr) As Boolean
    End Function
    ''' <summary>
    ''' Fills pluid with the 64-bit locally unique id of the privilege called name; a host of
    ''' Nothing looks it up on this computer.
    ''' </summary>
    <DllImport("advapi32.dll", SetLastError:=True)> _
    Friend Shared Function LookupPrivilegeValue(ByVal host As String, ByVal name As String, ByRef pluid As Long) As Boolean
    End Function
    ''' <summary>
    ''' Switches on the privileges listed in newst; a len of 0 with two zero pointers asks for no
    ''' copy of the earlier state.
    ''' </summary>
    <DllImport("advapi32.dll", ExactSpelling:=True, SetLastError:=True)> _
    Friend Shared Function AdjustTokenPrivileges(ByVal htok As IntPtr, ByVal disall As Boolean, ByRef newst As TokPriv1Luid, ByVal len As Integer, ByVal prev As IntPtr, ByVal relen As IntPtr) As Boolean
    End Function
    ''' <summary>
    ''' Asks Windows to log off, restart or power off according to the EWX_ flags in flg; rea is the
    ''' reason code, 0 here.
    ''' </summary>
    <DllImport("user32.dll", ExactSpelling:=True, SetLastError:=True)> _
    Friend Shared Function ExitWindowsEx(ByVal flg As Integer, ByVal rea As Integer) As Boolean
    End Function
    ''' <summary>
    ''' Attribute value that marks a privilege as switched on in TokPriv1Luid.Attr.
    ''' </summary>
    Friend Const SE_PRIVILEGE_ENABLED As Integer = &H2
    ''' <summary>
    ''' A token privileges block with one entry: with Pack 1, Count, Luid and Attr lie at byte
    ''' offsets 0, 4 and 12, 16 bytes in all, the layout AdjustTokenPrivileges reads.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Friend Structure TokPriv1Luid
        ''' <summary>
        ''' Number of privilege entries that follow; Shut_Down sets 1.
        ''' </summary>
        Public Count As Integer
        Public Luid As Long
        Public Attr As Integer
    End Structure
    ''' <summary>
    ''' Token access rights; Shut_Down opens the token with both, TOKEN_ADJUST_PRIVILEGES Or
    ''' TOKEN_QUERY giving &amp;H28.
    ''' </summary>
    Friend Const TOKEN_QUERY As Integer = &H8
    Friend Const TOKEN_ADJUST_PRIVILEGES As Integer = &H20
    ''' <summary>
    ''' The privilege name LookupPrivilegeValue turns into the LUID put in TokPriv1Luid.
    ''' </summary>
    Friend Const SE_SHUTDOWN_NAME As String = "SeShutdownPrivilege"
    ''' <summary>
    ''' ExitWindowsEx flags, combined with Or; Shut_Down passes EWX_SHUTDOWN Or EWX_POWEROFF Or
    ''' EWX_FORCE, which is &amp;HD.
    ''' </summary>
    Friend Const EWX_LOGOFF As Integer = &H0
    Friend Const EWX_SHUTDOWN As Integer = &H1
    Friend Const EWX_REBOOT As Integer = &H2
    Friend Const EWX_FORCE As Integer = &H4
    Friend Const EWX_POWEROFF As Integer = &H8
    Friend Const EWX_FORCEIFHUNG As Integer = &H10
#End Region ' /Shut down the computer with the Windows NT/2000


    Dim LanguageUIFile_Str As String

    ''' <summary>
    ''' Number of files FormSpeakFilesList put in the two lists; it is also the last slot read,
    ''' since slots count from 1.
    ''' </summary>
    Public SpeakFilesListSelectedFilesNumberBatch_Integer As Integer
    ''' <summary>
    ''' Names shown in LabelSpeakFilesListFileName, at the same slots as the paths in
    ''' SpeakFilesListTextFileBatch_String.
    ''' </summary>
    Public SpeakFilesListTextFileNameBatch_String() As String
    ''' <summary>
    ''' Paths of the text files read aloud one after another; SpeakFilesList passes them to
    ''' ReadTextFile.
    ''' </summary>
    Public SpeakFilesListTextFileBatch_String() As String
    ''' <summary>
    ''' Slot of the file being read; SpeakFilesList adds one before reading, so from 0 the first
    ''' file read is slot 1.
    ''' </summary>
    Public SpeakFilesListCurrentFilesIndexBatch_Integer As Integer
    ''' <summary>
    ''' Radio index 1 to 4 of the files' encoding, as ReadTextFile takes it.
    ''' </summary>
    Public SpeakFilesListEncoding_UShort As UShort

    ''' <summary>
    ''' While set, SpeakEnded hands the end of a reading to SpeakFilesListNext instead of the
    ''' after-reading action; ButtonStop_Click clears it.
    ''' </summary>
    Public isReadingAloudFileList_Boolean As Boolean

    ''' <summary>
    ''' Set by TimerAlarmClock_Tick when it paused a running reading, so RestoreSpeakingAfterSayTime
    ''' resumes that reading, and only that one.
    ''' </summary>
    Private isToRestoreSpeakingAfterSayTime_Boolean As Boolean

    ''' <summary>
    ''' SAPI 5.1 voice that reads the text box; its EndStream event drives SpeakEnded, and
    ''' SetLabelTTSName gives it the chosen voice.
    ''' </summary>
    Friend WithEvents SpVoiceV5 As SpeechLib.SpVoice
    ''' <summary>
    ''' WAV output of a conversion; TimerMonitorWavFile_Tick closes it before the WAV file is read
    ''' back or deleted.
    ''' </summary>
    Friend WithEvents SpFileStreamV5 As SpeechLib.SpFileStream

    ''' <summary>
    ''' MP3 encoder settings made from the input WAV format and the chosen bit rate.
    ''' </summary>
    Private m_Config As MP3MMedia.Mp3WriterConfig
    ''' <summary>
    ''' Nothing between conversions and while the voice still writes the WAV;
    ''' TimerMonitorWavFile_Tick opens it once and uses Nothing to know encoding has not begun.
    ''' </summary>
    Private Input_WaveStream As WaveLib.WaveStream
    ''' <summary>
    ''' Bytes of the WAV file already sent to the MP3 writer; with total_Long it gives the progress
    ''' percentage.
    ''' </summary>
    Private read_Long As Long
    ''' <summary>
    ''' Bytes given by the last read of the WAV file; 0 means the end was reached.
    ''' </summary>
    Private actual_Long As Long
    ''' <summary>
    ''' Length of the WAV stream being encoded, the 100% mark of the progress bar.
    ''' </summary>
    Private total_Long As Long

    ''' <summary>
    ''' Set to 1 only by SpeakNext and back to 0 by ResetSpeakState; the alarm, WndProc, the file
    ''' list and the tick timers read it to tell idle, reading and paused apart.
    ''' </summary>
    Public SpeakState_UInt16 As UInt16

    Public StartTTapp_Boolean As Boolean
    Public StartTTS4Engine_Boolean As Boolean
    Public StartTTS4Speed_Boolean As Boolean

    Public IsInitializeButton_Boolean As Boolean

    ''' <summary>
    ''' Set once per StartReading and not moved by repeats or pauses, so the elapsed time covers all
    ''' repeats and paragraphs and includes paused time.
    ''' </summary>
    Private SpeakStartTime_Date As Date

    ''' <summary>
    ''' The text captured when the reading started; editing the box during a reading does not change
    ''' what is read.
    ''' </summary>
    Public GalteZoStr_String As String
    Public GalteZoLen_Int32 As Integer 'it is used to calculate the read position.
    Public gReadStart_Int32 As Integer 'Put The Position Of ReadStart In It.
    Public TextBoxLen_Int32 As Integer 'the textbox text length.


    'Progress bar
    'the file size
    Private EstimateWaveSize_Int64 As Long
    ''' <summary>
    ''' Size of the WAV file at the last size tick, compared with EstimateWaveSize_Int64.
    ''' </summary>
    Private WavingFileSize_Int64 As Long
    ''' <summary>
    ''' Progress percentage of the WAV phase, kept at 99 or below until the file is finished.
    ''' </summary>
    Private ProgressBarValue_Integer As Integer

    ''' <summary>
    ''' SAPI 4.0 voice that reads the text box; its AudioStart and AudioStop events drive
    ''' SpeakEnded.
    ''' </summary>
    Friend WithEvents DirectSSv40_01 As ACTIVEVOICEPROJECTLib.DirectSS
    ''' <summary>
    ''' SAPI 4.0 voice of the alarm, created on first use by SaySentence; its AudioStop event runs
    ''' SayTimeEnd.
    ''' </summary>
    Friend WithEvents DirectSSv40_SayTime As ACTIVEVOICEPROJECTLib.DirectSS
    ''' <summary>
    ''' SAPI 4.0 voice of the alarm test, created on first use; no end event is handled for it, so a
    ''' test never touches the alarm state.
    ''' </summary>
    Friend WithEvents DirectSSv40_SayTimeTest As ACTIVEVOICEPROJECTLib.DirectSS
    Private isOccurUnknownErrorWhenConvertTextToWav_UInt32 As UInt32 'When convert 20 new text files to wav, the ActiveVoice will meet(unknown error) the 14-th file.

    ''' <summary>
    ''' SAPI 5.1 voice of a conversion, made anew by each SaveTextAsSoundFile; its EndStream event
    ''' marks the WAV file finished.
    ''' </summary>
    Friend WithEvents SPVoicev51_01 As SpeechLib.SpVoice


#Region " # Fix The Hang Bug, (It Will Replay The Sentence) # "
    ''' <summary>
    ''' Number of whole-text readings done outside paragraph mode; SpeakEnded compares it with the
    ''' repeat count.
    ''' </summary>
    Private SpokenTimes_UInt16 As UInt16

    ''' <summary>
    ''' Offsets in GalteZoStr_String where each non-empty line starts, filled by StartReading in
    ''' paragraph mode.
    ''' </summary>
    Private ParagraphStart_Integer() As Integer
    ''' <summary>
    ''' 0 means the whole text is read; a positive value is paragraph mode, where the click
    ''' handler's 1 is only a flag that StartReading replaces with the real count.
    ''' </summary>
    Private ParagraphCount_Integer As Integer
    ''' <summary>
    ''' Times the current paragraph has been read; reset to 0 when SpeakEnded moves to the next
    ''' paragraph.
    ''' </summary>
    Private ParagraphSpokenTimes_Integer As Integer
#End Region
    Private SaveTextasGetratioFileName_str As String
    Private SaveTextasGetratioTextWriteInfo_str As String
    Private SaveTextasGetratioVoiceName_str As String
    Private Ratio_str() As String
    Private SaveTextAsGetratioFileName_int As Integer
    Private SaveTextAsGetratioTextlen_int As Integer
    Private MouseDownPosition_Integer As Integer
    ''' <summary>
    ''' Index into ParagraphStart_Integer of the paragraph being read.
    ''' </summary>
    Private ParagraphIndex_Integer As Integer
    ''' <summary>
    ''' Stream number SpVoiceV5.Speak returned for the current reading; end events of other, purged
    ''' streams do not match it and are ignored.
    ''' </summary>
    Private SpeakStreamNumber_Integer As Integer

    ''' <summary>
    ''' Fills the shared application data, loads the settings, language, alarm, hotkeys and voices,
    ''' and reads aloud a text given on the command line.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A failing step, such as a missing speech engine, is skipped and the load goes on with
        ' the next line.
        On Error Resume Next
        ' The shared MyApp fields are filled from constants here; other windows and the message
        ' boxes of this one read them.
        MyApp.AppName_String = AppLatinName_Str
        MyApp.AppVersion_String = AppVersion_String
        MyApp.MainAppTitle_String = MainFormTitle_Str
        MyApp.AppEmail_String = MyApp_AppFullEmail_Str
        MyApp.AppSiteUrl_String = MyApp_AppSiteUrl_Str
        MyApp.AppURL_String = MyApp_AppURL_Str
        MyApp.CopyRight_String = Assembly_Copyright_Str
        MyApp.MainExeFile_String = Application.ExecutablePath
        MyApp.MainAppPath_String = Application.StartupPath
        MyApp.Msg_BoxTitle_String = AppLatinName_Str
        Me.Text = MainFormTitle_Str
        PictureBoxLogo.Image = MainForm_PictureBoxLogoName_Image
        WinVersion_String = GetOSVersion()

        ' The settings come first because they hold the interface language name and the font; the
        ' language then comes before the alarm settings, whose first-start texts are translated.
        LoadMainControlsSet()
        If MainControlsSet.UILanguageName_String = "" Then MainControlsSet.UILanguageName_String = GetDefaultLanguageName()
        SetLanguageUI(MainControlsSet.UILanguageName_String)
        LoadAlarmClockSet()
        ' Registering the hotkeys and joining the clipboard chain both use Me.Handle, the main
        ' window's handle.
        LoadSystemWideHotKeys()
        SetClipboardWatch()

        ' The two main voice objects are made before SetLabelTTSName, which selects the chosen
        ' voice on them and reads their speed and volume ranges.
        SpVoiceV5 = New SpeechLib.SpVoiceClass
        DirectSSv40_01 = New ACTIVEVOICEPROJECTLib.DirectSSClass
        ' The SAPI 4.0 object is switched on before any voice is selected on it.
        DirectSSv40_01.Initialized = 1
        SelectVoice.LoadTTS()
        SetLabelTTSName()
        LoadComboBoxSelectVoice()

        CInstallSet32 = New ClassInstallSet32
        CInstallSet32.AppInfo_RegWrite()

        AppNotifyIcon.Text = AppLatinName_Str
        AppNotifyIcon.Visible = True
        ' Mono's TextBox has a built-in ContextMenu that wins over the designer's ContextMenuStrip.
        TextBox1.ContextMenu = Nothing
        ' The saved window bounds are put on by this timer's first tick rather than here.
        TimerLoadMainFormSet.Enabled = True
        ' The ads timer runs only in a build that includes ads.
        TimerAdsShow.Enabled = Ads_IncludeAds_Boolean
        ' From here on the value-changed handler saves volume and rate, and ExitThisApp writes the
        ' settings; before this a close or a control change leaves the registry as it was.
        IsMainFormLoaded_Boolean = True
        ' A text or a text file's text given on the command line is read aloud; a 35-character
        ' argument is a code (ModuleFirst) and is not read.
        If CommandLen_Integer > 0 And CommandLen_Integer <> 35 Then
            ' Putting the cursor at 0 with no selection makes StartReading read the argument from
            ' its start.
            TextBox1.Text = Command_String
            TextBox1.Select(0, 0)
            ButtonSpeak_Click(ButtonSpeak, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Reads Software\GalteZo\MainControlsSet; a missing value keeps what the designer set.
    ''' </summary>
    Private Sub LoadMainControlsSet()
        ' A value that cannot be converted or put on a control is skipped, and the default or
        ' designer value stays.
        On Error Resume Next
        With MainControlsSet
            .OpenPath_String = ""
            .SavePath_String = ""
            .FontName_String = TextBox1.Font.Name
            .FontSize_Single = TextBox1.Font.Size
            .Style_FontStyle = TextBox1.Font.Style
            .gdiCharSet_Byte = TextBox1.Font.GdiCharSet
            .ForeColor_Color = TextBox1.ForeColor
            .TextBackColor_Color = TextBox1.BackColor
            .BackColor_Color = Me.BackColor
            .MiddleTextColor_Color = LabelDeclare.ForeColor
            .BottomTextColor_Color = LabelVolume.ForeColor
            ' One reading, 64 kbps MP3 and radio index 1 (ANSI in ReadTextFile) are the defaults
            ' for a first start.
            .SpeakTimes_UInt16 = 1
            .Mp3BitRate_UInt16 = 64
            .RadioIndexOpenTextFileType_UInt16 = 1
            .RadioIndexMp3TextEncodingType_UInt16 = 1
            ' Empty means no language chosen yet, so Load falls back to the system language.
            .UILanguageName_String = ""
        End With
        ' Opened read-only; it is Nothing on a first start, and then the defaults above stay.
        Dim RegK As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\GalteZo\MainControlsSet", False)
        If Not RegK Is Nothing Then
            With MainControlsSet
                .OpenPath_String = RegK.GetValue("OpenPath_String", .OpenPath_String)
                .SavePath_String = RegK.GetValue("SavePath_String", .SavePath_String)
                .OpenFileExt_Integer = RegK.GetValue("OpenFileExt_Integer", .OpenFileExt_Integer)
                .SaveFileExt_Integer = RegK.GetValue("SaveFileExt_Integer", .SaveFileExt_Integer)
                .FontName_String = RegK.GetValue("FontName_String", .FontName_String)
                ' SaveMainControlsSet writes the size as text with CStr, and CSng reads it back in
                ' the same current culture, so 10.5 comes back as 10.5.
                .FontSize_Single = CSng(RegK.GetValue("FontSize_Single", .FontSize_Single))
                ' Font style and colours are kept as integers; a colour is its ARGB value, turned
                ' back into a Color by FromArgb.
                .Style_FontStyle = RegK.GetValue("Style_FontStyle", CInt(.Style_FontStyle))
                .gdiCharSet_Byte = RegK.GetValue("gdiCharSet_Byte", .gdiCharSet_Byte)
                .ForeColor_Color = Color.FromArgb(RegK.GetValue("ForeColor_Color", .ForeColor_Color.ToArgb))
                .TextBackColor_Color = Color.FromArgb(RegK.GetValue("TextBackColor_Color", .TextBackColor_Color.ToArgb))
                .BackColor_Color = Color.FromArgb(RegK.GetValue("BackColor_Color", .BackColor_Color.ToArgb))
                .MiddleTextColor_Color = Color.FromArgb(RegK.GetValue("MiddleTextColor_Color", .MiddleTextColor_Color.ToArgb))
                .BottomTextColor_Color = Color.FromArgb(RegK.GetValue("BottomTextColor_Color", .BottomTextColor_Color.ToArgb))
                ' The default colours by name, as Options compares them.
                If .ForeColor_Color.ToArgb = Color.White.ToArgb Then .ForeColor_Color = Color.White
                If .TextBackColor_Color.ToArgb = Color.Black.ToArgb Then .TextBackColor_Color = Color.Black
                If .BackColor_Color.ToArgb = Color.Silver.ToArgb Then .BackColor_Color = Color.Silver
                .SpeakTimes_UInt16 = RegK.GetValue("SpeakTimes_UInt16", .SpeakTimes_UInt16)
                ' Flags are stored as 0 or 1, so any non-zero number reads as True and a missing
                ' value as False.
                .Watchclipboard_Boolean = RegK.GetValue("Watchclipboard_Boolean", 0) <> 0
                .ShutDown_Boolean = RegK.GetValue("ShutDown_Boolean", 0) <> 0
                .ExitApp_Boolean = RegK.GetValue("ExitApp_Boolean", 0) <> 0
                .AutoStart_Boolean = RegK.GetValue("AutoStart_Boolean", 0) <> 0
                ' A missing name gives "", and Load then picks the system language.
                .UILanguageName_String = RegK.GetValue("UILanguageName_String", "")
                .RadioIndexOpenTextFileType_UInt16 = RegK.GetValue("RadioIndexOpenTextFileType_UInt16", .RadioIndexOpenTextFileType_UInt16)
                .Mp3BitRate_UInt16 = RegK.GetValue("Mp3BitRate_UInt16", .Mp3BitRate_UInt16)
                .RadioIndexMp3TextEncodingType_UInt16 = RegK.GetValue("RadioIndexMp3TextEncodingType_UInt16", .RadioIndexMp3TextEncodingType_UInt16)
                .DisableAds_Boolean = RegK.GetValue("DisableAds_Boolean", 0) <> 0
            End With
            RegK.Close()
        End If
        With MainControlsSet
            ' The font is rebuilt with the saved character set, so a script chosen in the font
            ' dialog comes back too.
            TextBox1.Font = New Font(.FontName_String, .FontSize_Single, .Style_FontStyle, GraphicsUnit.Point, .gdiCharSet_Byte)
            TextBox1.ForeColor = .ForeColor_Color
            TextBox1.BackColor = .TextBackColor_Color
            Me.BackColor = .BackColor_Color
            LabelDeclare.ForeColor = .MiddleTextColor_Color
            LabelVolume.ForeColor = .BottomTextColor_Color
            LabelTimes.ForeColor = .BottomTextColor_Color
            LabelRate.ForeColor = .BottomTextColor_Color
            LabelTextBoxLength.ForeColor = .BottomTextColor_Color
            LabelElapsedTime.ForeColor = .BottomTextColor_Color
            ' A stored count outside the control's range makes this line fail, and the designer
            ' value stays.
            NumericUpDownSpeakTimes.Value = .SpeakTimes_UInt16
            MainForm_MenuStrip1_Settings_MonitorClipboard.Checked = .Watchclipboard_Boolean
            ToolStripMenuItem_Clipboard.Checked = .Watchclipboard_Boolean
            MainForm_MenuStrip1_Settings_ShutDown.Checked = .ShutDown_Boolean
            MainForm_MenuStrip1_Settings_Exit.Checked = .ExitApp_Boolean
            MainForm_MenuStrip1_Settings_AutoStart.Checked = .AutoStart_Boolean
        End With
    End Sub

    ''' <summary>
    ''' Writes MainControlsSet to the user's MainControlsSet key; the repeat count is taken from its
    ''' control first.
    ''' </summary>
    Private Sub SaveMainControlsSet()
        On Error Resume Next
        MainControlsSet.SpeakTimes_UInt16 = NumericUpDownSpeakTimes.Value
        ' CreateSubKey opens the key for writing, making it on the first save.
        Dim RegK As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\GalteZo\MainControlsSet")
        With MainControlsSet
            ' Appending "" turns Nothing into an empty string, since SetValue does not take a null
            ' value.
            RegK.SetValue("OpenPath_String", .OpenPath_String & "")
            RegK.SetValue("SavePath_String", .SavePath_String & "")
            RegK.SetValue("OpenFileExt_Integer", .OpenFileExt_Integer)
            RegK.SetValue("SaveFileExt_Integer", .SaveFileExt_Integer)
            RegK.SetValue("FontName_String", .FontName_String)
            RegK.SetValue("FontSize_Single", CStr(.FontSize_Single))
            RegK.SetValue("Style_FontStyle", CInt(.Style_FontStyle))
            RegK.SetValue("gdiCharSet_Byte", CInt(.gdiCharSet_Byte))
            RegK.SetValue("ForeColor_Color", .ForeColor_Color.ToArgb)
            RegK.SetValue("TextBackColor_Color", .TextBackColor_Color.ToArgb)
            ' These three colours are read from the window and labels themselves, so the colours
            ' on screen are what is saved.
            RegK.SetValue("BackColor_Color", Me.BackColor.ToArgb)
            RegK.SetValue("MiddleTextColor_Color", LabelDeclare.ForeColor.ToArgb)
            RegK.SetValue("BottomTextColor_Color", LabelVolume.ForeColor.ToArgb)
            RegK.SetValue("SpeakTimes_UInt16", CInt(.SpeakTimes_UInt16))
            ' A VB True is -1, so True And 1 gives 1 and False And 1 gives 0, the DWORD that
            ' LoadMainControlsSet tests with <> 0.
            RegK.SetValue("Watchclipboard_Boolean", CInt(.Watchclipboard_Boolean And 1))
            RegK.SetValue("ShutDown_Boolean", CInt(.ShutDown_Boolean And 1))
            RegK.SetValue("ExitApp_Boolean", CInt(.ExitApp_Boolean And 1))
            RegK.SetValue("AutoStart_Boolean", CInt(.AutoStart_Boolean And 1))
            RegK.SetValue("UILanguageName_String", .UILanguageName_String & "")
            RegK.SetValue("RadioIndexOpenTextFileType_UInt16", CInt(.RadioIndexOpenTextFileType_UInt16))
            RegK.SetValue("Mp3BitRate_UInt16", CInt(.Mp3BitRate_UInt16))
            RegK.SetValue("RadioIndexMp3TextEncodingType_UInt16", CInt(.RadioIndexMp3TextEncodingType_UInt16))
            RegK.SetValue("DisableAds_Boolean", CInt(.DisableAds_Boolean And 1))
        End With
        RegK.Close()
    End Sub

    ''' <summary>
    ''' Restores the window's place and size from Software\GalteZo\MainFormSet once the form shows.
    ''' </summary>
    Private Sub TimerLoadMainFormSet_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerLoadMainFormSet.Tick
        On Error Resume Next
        ' Switched off first so the bounds are restored once per start.
        TimerLoadMainFormSet.Enabled = False
        Dim RegK As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\GalteZo\MainFormSet", False)
        ' On a first start the designer's bounds stay.
        If RegK Is Nothing Then Exit Sub
        ' A missing state reads 0, which is FormWindowState.Normal.
        Form1Set.WindowState_Short = RegK.GetValue("WindowState_Short", 0)
        Form1Set.Left_Integer = RegK.GetValue("Left_Integer", Me.Left)
        Form1Set.Top_Integer = RegK.GetValue("Top_Integer", Me.Top)
        Form1Set.Width_UInteger = RegK.GetValue("Width_UInteger", Me.Width)
        Form1Set.Height_UInteger = RegK.GetValue("Height_UInteger", Me.Height)
        RegK.Close()
        ' A maximized window keeps its saved normal bounds unused; they were recorded the last
        ' time it was normal.
        If Form1Set.WindowState_Short = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Maximized
        Else
            Me.SetBounds(Form1Set.Left_Integer, Form1Set.Top_Integer, Form1Set.Width_UInteger, Form1Set.Height_UInteger)
        End If
    End Sub

    Private Sub SaveMainFormSet()
        On Error Resume Next
        ' A minimized window is saved as normal, so the next start does not begin minimized.
        Form1Set.WindowState_Short = IIf(Me.WindowState = FormWindowState.Maximized, FormWindowState.Maximized, FormWindowState.Normal)
        Form1Set.Visible_Boolean = Me.Visible
        ' Bounds are taken only from a normal window; maximized or minimized bounds would not
        ' restore properly, so the values loaded at start stay.
        If Me.WindowState = FormWindowState.Normal Then
            Form1Set.Left_Integer = Me.Left
            Form1Set.Top_Integer = Me.Top
            Form1Set.Width_UInteger = Me.Width
            Form1Set.Height_UInteger = Me.Height
        End If
        Dim RegK As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\GalteZo\MainFormSet")
        RegK.SetValue("WindowState_Short", CInt(Form1Set.WindowState_Short))
        RegK.SetValue("Left_Integer", Form1Set.Left_Integer)
        RegK.SetValue("Top_Integer", Form1Set.Top_Integer)
        ' The unsigned width and height are written as signed DWORDs with CInt.
        RegK.SetValue("Width_UInteger", CInt(Form1Set.Width_UInteger))
        RegK.SetValue("Height_UInteger", CInt(Form1Set.Height_UInteger))
        RegK.Close()
    End Sub

    ''' <summary>
    ''' Saves the settings, takes away the tray icon and ends the program.
    ''' </summary>
    Public Sub ExitThisApp()
        On Error Resume Next
        ' Settings are written only after Load has finished, so a close during loading does not
        ' overwrite them with defaults.
        If IsMainFormLoaded_Boolean Then
            SaveMainControlsSet()
            SaveMainFormSet()
        End If
        ' Leaving the clipboard chain first passes its next window on, so other clipboard viewers
        ' keep getting messages after this process ends.
        LeaveClipboardChain()
        ' Hiding and disposing the icon takes it out of the tray at once rather than leaving it
        ' until the pointer passes over it.
        AppNotifyIcon.Visible = False
        AppNotifyIcon.Dispose()
        End
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' ExitThisApp ends the process, so closing the window exits the program rather than hiding
        ' it in the tray.
        ExitThisApp()
    End Sub

    Private Sub MainForm_MenuStrip1_File_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_File_Exit.Click, ToolStripMenuItem_Exit.Click
        ExitThisApp()
    End Sub

    ''' <summary>
    ''' The system language id (its low 10 bits name the language) gives one of the 29 interface
    ''' languages; any other gives English.
    ''' </summary>
    Public Function GetDefaultLanguageName() As String
        On Error Resume Next
        ' The mask keeps the 16-bit language id; its low 10 bits are the primary language and the
        ' higher bits the sublanguage.
        Dim LangID_Integer As Integer = GetSystemDefaultLangID() And &HFFFF
        ' Chinese is told apart by the full id first, since both scripts share primary language 4:
        ' &H404 and &HC04 give TChinese here, while the primary test below would give SChinese.
        Select Case LangID_Integer
            Case &H804, &H1004
                Return "SChinese"
            Case &H404, &HC04, &H1404
                Return "TChinese"
        End Select
        ' Only the primary language counts here, so &H0C0C gives &HC, French, and &H0409 gives 9,
        ' which has no case and falls through to English.
        Select Case LangID_Integer And &H3FF
            Case &H2 : Return "Bulgarian"
            Case &H4 : Return "SChinese"
            Case &H1A : Return "Croatian"
            Case &H5 : Return "Czech"
            Case &H6 : Return "Danish"
            Case &H13 : Return "Dutch"
            Case &H64 : Return "Filipino"
            Case &HB : Return "Finnish"
            Case &HC : Return "French"
            Case &H7 : Return "German"
            Case &H8 : Return "Greek"
            Case &H21 : Return "Indonesian"
            Case &H10 : Return "Italian"
            Case &H11 : Return "Japanese"
            Case &H12 : Return "Korean"
            Case &H26 : Return "Latvian"
            Case &H27 : Return "Lithuanian"
            Case &H14 : Return "Norwegian"
            Case &H15 : Return "Polish"
            Case &H16 : Return "Portuguese"
            Case &H18 : Return "Romanian"
            Case &H19 : Return "Russian"
            Case &H1B : Return "Slovak"
            Case &H24 : Return "Slovenian"
            Case &HA : Return "Spanish"
            Case &H1D : Return "Swedish"
            Case &H22 : Return "Ukrainian"
        End Select
        Return "English"
    End Function

    ''' <summary>
    ''' Clears the tick of each item in the interface language menu; separators are not menu items
    ''' and are skipped by the type test.
    ''' </summary>
    Private Sub UncheckLanguageUIMenu()
        For Each Item_ToolStripItem As ToolStripItem In MainForm_MenuStrip1_LanguageUI.DropDownItems
            If TypeOf Item_ToolStripItem Is ToolStripMenuItem Then CType(Item_ToolStripItem, ToolStripMenuItem).Checked = False
        Next
    End Sub

    Private Sub MainForm_MenuStrip1_LanguageUI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_LanguageUI_Bulgarian.Click, MainForm_MenuStrip1_LanguageUI_ChineseSimplified.Click, MainForm_MenuStrip1_LanguageUI_ChineseTraditional.Click, MainForm_MenuStrip1_LanguageUI_Croatian.Click, MainForm_MenuStrip1_LanguageUI_Czech.Click, MainForm_MenuStrip1_LanguageUI_Danish.Click, MainForm_MenuStrip1_LanguageUI_Dutch.Click, MainForm_MenuStrip1_LanguageUI_English.Click, MainForm_MenuStrip1_LanguageUI_Filipino.Click, MainForm_MenuStrip1_LanguageUI_Finnish.Click, MainForm_MenuStrip1_LanguageUI_French.Click, MainForm_MenuStrip1_LanguageUI_German.Click, MainForm_MenuStrip1_LanguageUI_Greek.Click, MainForm_MenuStrip1_LanguageUI_Indonesian.Click, MainForm_MenuStrip1_LanguageUI_Italian.Click, MainForm_MenuStrip1_LanguageUI_Japanese.Click, MainForm_MenuStrip1_LanguageUI_Korean.Click, MainForm_MenuStrip1_LanguageUI_Latvian.Click, MainForm_MenuStrip1_LanguageUI_Lithuanian.Click, MainForm_MenuStrip1_LanguageUI_Norwegian.Click, MainForm_MenuStrip1_LanguageUI_Polish.Click, MainForm_MenuStrip1_LanguageUI_Portuguese.Click, MainForm_MenuStrip1_LanguageUI_Romanian.Click, MainForm_MenuStrip1_LanguageUI_Russian.Click, MainForm_MenuStrip1_LanguageUI_Slovak.Click, MainForm_MenuStrip1_LanguageUI_Slovenian.Click, MainForm_MenuStrip1_LanguageUI_Spanish.Click, MainForm_MenuStrip1_LanguageUI_Swedish.Click, MainForm_MenuStrip1_LanguageUI_Ukrainian.Click
        ' The menu item's name ends with the language's name, as SetLanguageUI spells it.
        Dim LanguageName_String As String = CType(sender, ToolStripMenuItem).Name.Substring("MainForm_MenuStrip1_LanguageUI_".Length)
        ' The two Chinese items are named differently from the language names SetLanguageUI takes,
        ' so their names are mapped here.
        If LanguageName_String = "ChineseSimplified" Then LanguageName_String = "SChinese"
        If LanguageName_String = "ChineseTraditional" Then LanguageName_String = "TChinese"
        SetLanguageUI(LanguageName_String)
    End Sub

    ''' <summary>
    ''' Puts the texts of the loaded language file on the main window's controls and menus.
    ''' </summary>
    Private Sub Language()
        ' The "(&R)" prefix gives the button its Alt+R key in every language, since the translated
        ' text carries no mnemonic.
        ButtonSpeak.Text = "(&R)" & z(Read_aloud_Integer)
        ToolTip1.SetToolTip(ButtonSpeak, z(Read_aloud_the_text_from_the_cursor_or_you_have_se_Integer))
        ButtonStop.Text = "(&S)" & z(Stop_Integer)
        ToolTip1.SetToolTip(ButtonStop, z(Stop_reading_aloud_Integer))
        ButtonConvert.Text = "(&C)" & z(Convert_Integer)
        ToolTip1.SetToolTip(ButtonConvert, z(Convert_text_to_MP3_or_WAV_file_Integer))
        ButtonOpen.Text = "(&O)" & z(Open_Integer)
        ToolTip1.SetToolTip(ButtonOpen, z(Open_a_text_file_to_read_aloud_Integer))
        ButtonSelectVoice.Text = "(&V)" & z(Select_Voice_Integer)
        ToolTip1.SetToolTip(ButtonSelectVoice, z(Click_here_to_select_a_voice_Integer))
        ToolTip1.SetToolTip(ComboBoxSelectVoice, z(Select_a_voice_in_terms_of_language_Integer))
        ButtonStopAlarmClock.Text = z(Stop_telling_time_Integer)
        LabelVolume.Text = z(Change_Volume_Integer)
        ToolTip1.SetToolTip(NumericUpDownVolume, z(Change_Volume_Integer))
        LabelRate.Text = z(Speed_Integer)
        ToolTip1.SetToolTip(NumericUpDownRate, z(Change_the_speed_of_reading_aloud_Integer))
        LabelTimes.Text = z(Repeat_Integer)
        ToolTip1.SetToolTip(NumericUpDownSpeakTimes, z(Change_repeat_times_Integer))
        LinkLabelNewVersion.Text = z(Download_Integer) & " " & z(new_version_Integer)
        ' The tray tooltip shows the program name on one line and the click hint on a second.
        AppNotifyIcon.Text = AppLatinName_Str & vbCrLf & z(Click_to_show_the_main_window_Integer)
        ToolTip1.SetToolTip(TextBox1, z(Paste_text_here_and_ready_to_read_aloud_Integer))

        MainForm_MenuStrip1_File.Text = z(File_Integer)
        MainForm_MenuStrip1_File_Open.Text = z(Open_Integer)
        MainForm_MenuStrip1_File_Convert.Text = z(Convert_text_to_MP3_or_WAV_file_Integer)
        MainForm_MenuStrip1_File_ConvertSelectedText.Text = z(Convert_selection_to_MP3_or_WAV_file_Integer)
        MainForm_MenuStrip1_File_ConvertParagraphCircularly.Text = z(Convert_each_paragraph_Repeat_times_Integer)
        MainForm_MenuStrip1_File_TextFiles2SoundFiles.Text = z(Batch_convert_text_files_to_MP3_or_WAV_files_Integer)
        MainForm_MenuStrip1_File_Wav2Mp3.Text = z(Convert_a_WAV_file_to_MP3_Integer)
        MainForm_MenuStrip1_File_SaveAs.Text = z(Save_As_Integer)
        MainForm_MenuStrip1_File_Cut.Text = z(Cut_Integer)
        MainForm_MenuStrip1_File_Copy.Text = z(Copy_Integer)
        MainForm_MenuStrip1_File_Paste.Text = z(Paste_Integer)
        MainForm_MenuStrip1_File_Delete.Text = z(Delete_Integer)
        MainForm_MenuStrip1_File_SelectAll.Text = z(Select_All_Integer)
        MainForm_MenuStrip1_File_Exit.Text = z(Exit_Integer)
        MainForm_MenuStrip1_SelectVoice.Text = z(Select_Voice_Integer)
        MainForm_MenuStrip1_SelectVoice_SelectVoice.Text = z(Select_Voice_Integer)
        MainForm_MenuStrip1_SelectVoice_DownLoadTTS.Text = z(Download_voices_of_many_languages_Integer)
        MainForm_MenuStrip1_Speak.Text = z(Read_aloud_Integer)
        MainForm_MenuStrip1_Speak_Speak.Text = z(Read_aloud_Integer)
        MainForm_MenuStrip1_Speak_Stop.Text = z(Stop_Integer)
        MainForm_MenuStrip1_Speak_SpeakParagraphCircularly.Text = z(Read_aloud_each_paragraph_Repeat_times_Integer)
        MainForm_MenuStrip1_Speak_SpeakFilesList.Text = z(Read_aloud_the_list_of_files_Integer)
        MainForm_MenuStrip1_Speak_SlideSpeakWords.Text = z(Slide_reading_aloud_words_Integer)
        MainForm_MenuStrip1_Settings.Text = z(Settings_Integer)
        MainForm_MenuStrip1_Settings_MonitorClipboard.Text = z(Monitor_clipboard_to_read_aloud_Integer)
        MainForm_MenuStrip1_Settings_ShutDown.Text = z(Shutdown_PC_after_conversion_or_reading_aloud_Integer)
        MainForm_MenuStrip1_Settings_Exit.Text = z(Exit_GalteZo_after_reading_aloud_Immediately_Integer)
        MainForm_MenuStrip1_Settings_AutoStart.Text = z(Auto_start_after_starting_Windows_Integer)
        MainForm_MenuStrip1_Settings_TextBox1BackColor.Text = z(TextBox_back_color_Integer)
        MainForm_MenuStrip1_Settings_TextBox1Font.Text = z(Select_the_font_and_color_of_TextBox_Integer)
        MainForm_MenuStrip1_Settings_Options.Text = z(Options_Integer)
        MainForm_MenuStrip1_Settings_SetAlarmClock.Text = z(Set_Alarm_Clock_Integer)
        MainForm_MenuStrip1_Help.Text = z(Help_Integer)
        MainForm_MenuStrip1_Help_Help.Text = z(User_Guide_Integer)
        MainForm_MenuStrip1_Help_HelpOnline.Text = z(Help_online_Integer)
        MainForm_MenuStrip1_Help_Forum.Text = z(Forum_Integer)
        MainForm_MenuStrip1_Help_Website.Text = z(Website_Integer)
        MainForm_MenuStrip1_Help_About.Text = z(About_Integer)
        MainForm_MenuStrip1_Buy.Text = z(Buy_Integer)

        ToolStripMenuItem_Speak.Text = z(Read_aloud_Integer)
        ToolStripMenuItem_Stop.Text = z(Stop_Integer)
        ToolStripMenuItem_SpeakParagraphCircularly.Text = z(Read_aloud_each_paragraph_Repeat_times_Integer)
        ToolStripMenuItem_SpeakFilesList.Text = z(Read_aloud_the_list_of_files_Integer)
        ToolStripMenuItem_ConvertParagraphCircularly.Text = z(Convert_each_paragraph_Repeat_times_Integer)
        ToolStripMenuItem_ConvertSelectedText.Text = z(Convert_Selected_text_Integer)
        ToolStripMenuItem_Open.Text = z(Open_Integer)
        ToolStripMenuItem_Cut.Text = z(Cut_Integer)
        ToolStripMenuItem_Copy.Text = z(Copy_Integer)
        ToolStripMenuItem_Paste.Text = z(Paste_Integer)
        ToolStripMenuItem_Delete.Text = z(Delete_Integer)
        ToolStripMenuItem_SelectAll.Text = z(Select_All_Integer)
        ToolStripMenuItem_Help.Text = z(Help_Integer)
        ToolStripMenuItem_Clipboard.Text = z(Monitor_clipboard_to_read_aloud_Integer)
        ToolStripMenuItem_TextBox1BackColor.Text = z(TextBox_back_color_Integer)
        ToolStripMenuItem_TextBox1Font.Text = MainForm_ContextMenuStripTextBox1_ToolStripMenuItem_TextBox1Font_Text_Str
        ToolStripMenuItem_Exit.Text = z(Exit_Integer)
        ' The voice label is built from translated text, so it is rebuilt in the new language.
        SetLabelTTSName()
    End Sub

    ''' <summary>
    ''' Takes the voice chosen in the popup as the main window's voice: the label, the voice
    ''' objects, the volume and the rate follow it.
    ''' </summary>
    Public Sub SetLabelTTSName()
        On Error Resume Next
        ' Without a voice chosen in the popup, nothing changes.
        If ChangeVoice_TTS_Set.name_String = "" Then Exit Sub
        Form1_TTS_Set = ChangeVoice_TTS_Set
        ' The version number becomes text with a point after its first digit: 51 gives "5.1" and
        ' 40 gives "4.0".
        LabelVoiceName.Text = z(The_current_voice_Integer) & ": " & Form1_TTS_Set.name_String & " (TTS" & CStr(Form1_TTS_Set.ver_UInt16).Insert(1, ".") & ")"
        ' While this is 1, the value-changed handler does not save, so changing the ranges and
        ' values below does not store half-set volume or rate.
        ChangeVolRateFrom_UInt32 = 1
        Select Case Form1_TTS_Set.ver_UInt16
            Case 40
                ' The SAPI 4.0 engine gives its own speed and volume ranges, which become the
                ' controls' ranges.
                DirectSSv40_01.Select(Form1_TTS_Set.id_UInt16)
                NumericUpDownRate.Minimum = DirectSSv40_01.MinSpeed
                NumericUpDownRate.Maximum = DirectSSv40_01.MaxSpeed
                NumericUpDownVolume.Minimum = DirectSSv40_01.MinVolumeLeft
                NumericUpDownVolume.Maximum = DirectSSv40_01.MaxVolumeLeft
            Case 51
                ' The SAPI 5.1 voice is picked by its index in GetVoices, and its rate and volume
                ' use a 0 to 100 scale on the controls.
                SpVoiceV5.Voice = SpVoiceV5.GetVoices.Item(Form1_TTS_Set.id_UInt16)
                NumericUpDownRate.Minimum = 0
                NumericUpDownRate.Maximum = 100
                NumericUpDownVolume.Minimum = 0
                NumericUpDownVolume.Maximum = 100
        End Select
        ' A stored value outside the new range makes the line fail, and On Error Resume Next
        ' leaves the control as it was.
        NumericUpDownRate.Value = Form1_TTS_Set.rate_Integer
        NumericUpDownVolume.Value = Form1_TTS_Set.volume_Integer
        ChangeVolRateFrom_UInt32 = 0
        ' One save after all controls are set, with the handler's block lifted.
        SetVolumeRate()
    End Sub

    ''' <summary>
    ''' Gives the current voice the volume and rate of the two controls; 5.1 rates run from -10
    ''' to 10, stored as (rate + 10) * 5.
    ''' </summary>
    Private Sub SetVolumeRate()
        On Error Resume Next
        ' The controls' values are stored in the current voice's settings before being applied.
        Form1_TTS_Set.volume_Integer = NumericUpDownVolume.Value
        Form1_TTS_Set.rate_Integer = NumericUpDownRate.Value
        Select Case Form1_TTS_Set.ver_UInt16
            Case 40
                DirectSSv40_01.Speed = Form1_TTS_Set.rate_Integer
                DirectSSv40_01.VolumeLeft = Form1_TTS_Set.volume_Integer
                DirectSSv40_01.VolumeRight = Form1_TTS_Set.volume_Integer
            Case 51
                ' Integer division by 5 maps the 0 to 100 control onto SAPI 5.1 rates: 0 gives
                ' -10, 50 gives 0, 100 gives 10, and 57 gives 1.
                SpVoiceV5.Rate = Form1_TTS_Set.rate_Integer \ 5 - 10
                SpVoiceV5.Volume = Form1_TTS_Set.volume_Integer
        End Select
        ' The popup's settings get the same values and are saved, so the next start and the popup
        ' show the voice with them.
        ChangeVoice_TTS_Set.volume_Integer = Form1_TTS_Set.volume_Integer
        ChangeVoice_TTS_Set.rate_Integer = Form1_TTS_Set.rate_Integer
        SelectVoice.SaveTTSset()
    End Sub

    Private Sub NumericUpDownVolumeRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownVolume.ValueChanged, NumericUpDownRate.ValueChanged
        ' Changes made by SetLabelTTSName or during loading are not saved here.
        If ChangeVolRateFrom_UInt32 = 0 And IsMainFormLoaded_Boolean Then SetVolumeRate()
    End Sub

    Public Sub MainForm_MenuStrip1_SelectVoice_SelectVoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_SelectVoice_SelectVoice.Click, ButtonSelectVoice.Click
        SelectVoice.ShowDialog()
    End Sub

    Public Sub MainForm_MenuStrip1_SelectVoice_DownLoadTTS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_SelectVoice_DownLoadTTS.Click
        ' The download page sits under the program's address in MyApp.AppURL_String.
        OpenWebPage(MyApp.AppURL_String & "/redirector/downloadfreetts.html")
    End Sub

    Public Sub GoToDownloadNewVersion()
        OpenWebPage(GetFullVersionURL_Str)
    End Sub

    ''' <summary>
    ''' Opens an address in the browser; without a browser nothing happens.
    ''' </summary>
    Private Sub OpenWebPage(ByVal URL_String As String)
        On Error Resume Next
        ' Process.Start with an address opens it in the default browser; an error, such as no
        ' browser, is skipped.
        System.Diagnostics.Process.Start(URL_String)
    End Sub

    Private Sub MainForm_MenuStrip1_Help_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Help_Help.Click, ToolStripMenuItem_Help.Click
        FormHelp.Show()
    End Sub

    Private Sub MainForm_MenuStrip1_Help_HelpOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Help_HelpOnline.Click
        OpenWebPage(MyApp.AppURL_String & "/faq.htm")
    End Sub

    Private Sub MainForm_MenuStrip1_Help_Forum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Help_Forum.Click
        OpenWebPage(MyApp.AppURL_String & "/redirector/galtezomessageboard.html")
    End Sub

    Private Sub MainForm_MenuStrip1_Help_Website_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Help_Website.Click
        OpenWebPage(MyApp.AppSiteUrl_String)
    End Sub

    Private Sub MainForm_MenuStrip1_Help_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Help_About.Click
        AboutForm.ShowDialog()
    End Sub

    Private Sub MainForm_MenuStrip1_Buy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Buy.Click
        OpenWebPage(GetFullVersionURL_Str)
    End Sub

    ''' <summary>
    ''' A left click on the tray icon hides or shows the main window.
    ''' </summary>
    Private Sub AppNotifyIcon_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AppNotifyIcon.MouseClick
        If e.Button <> MouseButtons.Left Then Exit Sub
        If Me.Visible Then
            Me.Hide()
        Else
            Me.Show()
            ' A window shown while minimized is brought back to normal size before being
            ' activated.
            If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal
            Me.Activate()
        End If
    End Sub


    ''' <summary>
    ''' Speak, then Pause, then Resume: SpeakState_UInt16 is 0 when idle, 1 while
    ''' reading and 2 while paused.
    ''' </summary>
    Public Sub ButtonSpeak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeak.Click, MainForm_MenuStrip1_Speak_Speak.Click, ToolStripMenuItem_Speak.Click
        Select Case SpeakState_UInt16
            Case 1
                ' Pauses whichever engine reads the current voice; the button then offers to
                ' resume.
                If Form1_TTS_Set.ver_UInt16 = 40 Then DirectSSv40_01.AudioPause() Else SpVoiceV5.Pause()
                SpeakState_UInt16 = 2
                SetButtonSpeakText(z(Resume_Integer), z(Resume_reading_aloud_Integer))
            Case 2
                If Form1_TTS_Set.ver_UInt16 = 40 Then DirectSSv40_01.AudioResume() Else SpVoiceV5.Resume()
                SpeakState_UInt16 = 1
                SetButtonSpeakText(z(Pause_Integer), z(Pause_reading_Integer))
            Case Else
                ' 0 puts StartReading into whole-text mode.
                ParagraphCount_Integer = 0
                StartReading()
        End Select
    End Sub

    Private Sub MainForm_MenuStrip1_Speak_SpeakParagraphCircularly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Speak_SpeakParagraphCircularly.Click, ToolStripMenuItem_SpeakParagraphCircularly.Click
        ' A running or paused reading is stopped first, so ButtonSpeak_Click's pause and resume
        ' cases are not hit and the reading starts anew.
        If SpeakState_UInt16 <> 0 Then ButtonStop_Click(ButtonStop, New EventArgs)
        ' 1 is only the paragraph-mode flag; StartReading replaces it with the number of
        ' paragraphs.
        ParagraphCount_Integer = 1
        StartReading()
    End Sub

    ''' <summary>
    ''' Takes the selection, or the text from the cursor (from the start when the cursor is at the
    ''' end), and reads it; in paragraph mode the text is cut at its line breaks first.
    ''' </summary>
    Private Sub StartReading()
        ' With no selection, the reading starts at the cursor.
        gReadStart_Int32 = TextBox1.SelectionStart
        If TextBox1.SelectionLength > 0 Then
            GalteZoStr_String = TextBox1.SelectedText
        Else
            ' A cursor at the end would leave nothing: with 10 characters and the cursor at 10,
            ' the reading starts at 0.
            If gReadStart_Int32 >= TextBox1.TextLength Then gReadStart_Int32 = 0
            GalteZoStr_String = TextBox1.Text.Substring(gReadStart_Int32)
        End If
        GalteZoLen_Int32 = GalteZoStr_String.Length
        ' Trim removes spaces only, so a text of only tabs or line breaks still goes on to be
        ' read; a text of spaces starts nothing and SpeakState_UInt16 stays 0, which
        ' SpeakFilesList relies on.
        If Trim(GalteZoStr_String) = "" Then
            ParagraphCount_Integer = 0
            Exit Sub
        End If
        If ParagraphCount_Integer > 0 Then
            Dim Paragraph_List As New List(Of Integer)
            Dim Start_Integer As Integer = 0
            Dim Break_Integer As Integer
            ' Each line is cut at its LF and kept if it holds more than a CR and spaces: for "ab"
            ' CR LF CR LF "cd" the starts are 0 and 6, and the blank line between is skipped.
            Do While Start_Integer < GalteZoLen_Int32
                Break_Integer = GalteZoStr_String.IndexOf(vbLf, Start_Integer)
                If Break_Integer < 0 Then Break_Integer = GalteZoLen_Int32
                If Trim(GalteZoStr_String.Substring(Start_Integer, Break_Integer - Start_Integer).Replace(vbCr, "")) <> "" Then Paragraph_List.Add(Start_Integer)
                Start_Integer = Break_Integer + 1
            Loop
            ParagraphStart_Integer = Paragraph_List.ToArray
            ' Paragraph mode now holds the real count of non-empty lines.
            ParagraphCount_Integer = ParagraphStart_Integer.Length
            ParagraphIndex_Integer = 0
        End If
        ' Both counters restart for the new reading.
        SpokenTimes_UInt16 = 0
        ParagraphSpokenTimes_Integer = 0
        SpeakStartTime_Date = Now
        ' The label shows 0 at once; TimerTextBoxLength_Tick updates it while the reading runs.
        LabelElapsedTime.Text = GetTimeStr(0)
        SpeakNext()
    End Sub

    ''' <summary>
    ''' The text of the current paragraph, or the whole text outside paragraph mode.
    ''' </summary>
    Private Function GetSpeakText() As String
        If ParagraphCount_Integer = 0 Then Return GalteZoStr_String
        ' The paragraph runs up to the next LF, or to the end of the text for the last one; a CR
        ' before the LF stays in the text read, so for "ab" CR LF the first paragraph is "ab" CR.
        Dim End_Integer As Integer = GalteZoStr_String.IndexOf(vbLf, ParagraphStart_Integer(ParagraphIndex_Integer))
        If End_Integer < 0 Then End_Integer = GalteZoLen_Int32
        Return GalteZoStr_String.Substring(ParagraphStart_Integer(ParagraphIndex_Integer), End_Integer - ParagraphStart_Integer(ParagraphIndex_Integer))
    End Function

    Private Sub SpeakNext()
        ' Called at the start of each reading, repeat and paragraph, so the button shows Pause
        ' throughout.
        SpeakState_UInt16 = 1
        SetButtonSpeakText(z(Pause_Integer), z(Pause_reading_Integer))
        If Form1_TTS_Set.ver_UInt16 = 40 Then
            ' Reset before each Speak, so an AudioStop that arrives before this text's AudioStart
            ' does not count as its end.
            isDirectSSv40Started_Boolean = False
            DirectSSv40_01.Speak(GetSpeakText())
        Else
            ' Asynchronous: Speak returns at once with the stream number, and the purge drops
            ' anything still queued on the voice.
            SpeakStreamNumber_Integer = SpVoiceV5.Speak(GetSpeakText(), SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync Or SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        End If
    End Sub

    Private Sub SpVoiceV5_EndStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles SpVoiceV5.EndStream
        ' A stream cut by Stop, or replaced by a newer Speak, has another number and is ignored.
        If StreamNumber = SpeakStreamNumber_Integer Then SpeakEnded()
    End Sub

    ''' <summary>
    ''' SAPI 4.0 names no stream: a stop before the current text's AudioStart is that of a reading
    ''' that was cut.
    ''' </summary>
    Private isDirectSSv40Started_Boolean As Boolean

    Private Sub DirectSSv40_01_AudioStart(ByVal hi As Integer, ByVal lo As Integer) Handles DirectSSv40_01.AudioStart
        isDirectSSv40Started_Boolean = True
    End Sub

    Private Sub DirectSSv40_01_AudioStop(ByVal hi As Integer, ByVal lo As Integer) Handles DirectSSv40_01.AudioStop
        If isDirectSSv40Started_Boolean Then SpeakEnded()
    End Sub

    ''' <summary>
    ''' One reading has ended: the next paragraph or repeat follows, else the reading is over.
    ''' </summary>
    Private Sub SpeakEnded()
        ' After Stop the state is 0, so a late end event does not start the next repeat.
        If SpeakState_UInt16 = 0 Then Exit Sub
        If ParagraphCount_Integer > 0 Then
            ' With a repeat count of 2 and three paragraphs, the order is p0, p0, p1, p1, p2, p2,
            ' after which the index reaches 3 and the reading ends.
            ParagraphSpokenTimes_Integer = ParagraphSpokenTimes_Integer + 1
            If ParagraphSpokenTimes_Integer >= NumericUpDownSpeakTimes.Value Then
                ParagraphSpokenTimes_Integer = 0
                ParagraphIndex_Integer = ParagraphIndex_Integer + 1
            End If
            If ParagraphIndex_Integer < ParagraphCount_Integer Then
                SpeakNext()
                Exit Sub
            End If
        Else
            ' With a repeat count of 3, the ends after the first and second readings start another
            ' one, and the third ends the reading.
            SpokenTimes_UInt16 = SpokenTimes_UInt16 + 1
            If SpokenTimes_UInt16 < NumericUpDownSpeakTimes.Value Then
                SpeakNext()
                Exit Sub
            End If
        End If
        ' The state is reset before the file list goes on, so ButtonSpeak_Click in SpeakFilesList
        ' starts the next file instead of pausing.
        ResetSpeakState()
        If isReadingAloudFileList_Boolean Then
            SpeakFilesListNext()
            Exit Sub
        End If
        ' Reached after a reading that is not part of a file list.
        AfterReadingOrConversion()
    End Sub

    ''' <summary>
    ''' Exits the program or starts the shut down countdown, as the Settings menu says.
    ''' </summary>
    Public Sub AfterReadingOrConversion()
        ' Exit comes before shut down when both are ticked.
        If MainForm_MenuStrip1_Settings_Exit.Checked Then
            ExitThisApp()
        ElseIf MainForm_MenuStrip1_Settings_ShutDown.Checked Then
            FormShutDown.Show()
        End If
    End Sub

    Private Sub ResetSpeakState()
        SpeakState_UInt16 = 0
        ' Leaves paragraph mode, so the next Speak click reads the whole text.
        ParagraphCount_Integer = 0
        SetButtonSpeakText(z(Read_aloud_Integer), z(Read_aloud_the_text_from_the_cursor_or_you_have_se_Integer))
    End Sub

    Private Sub SetButtonSpeakText(ByVal Text_String As String, ByVal Tip_String As String)
        ' The main button, the Speak menu item and the context menu item all show the same text.
        ButtonSpeak.Text = "(&R)" & Text_String
        ToolTip1.SetToolTip(ButtonSpeak, Tip_String)
        MainForm_MenuStrip1_Speak_Speak.Text = Text_String
        ToolStripMenuItem_Speak.Text = Text_String
    End Sub

    Public Sub ButtonStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStop.Click, MainForm_MenuStrip1_Speak_Stop.Click, ToolStripMenuItem_Stop.Click
        On Error Resume Next
        ' A file list ends with Stop even when no reading is going on.
        isReadingAloudFileList_Boolean = False
        LabelSpeakFilesListFileName.Text = ""
        Dim WasReading_Boolean As Boolean = SpeakState_UInt16 <> 0
        ResetSpeakState()
        ' When idle there is nothing for the engines to cut.
        If Not WasReading_Boolean Then Exit Sub
        ' The voice may have changed kind during the reading: both are emptied, and a paused
        ' voice is resumed once emptied, so that the next reading is heard. No stream is awaited.
        DirectSSv40_01.AudioReset()
        DirectSSv40_01.AudioResume()
        SpVoiceV5.Speak("", SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        SpVoiceV5.Resume()
        ' 0 matches no stream number, so the EndStream of the purged reading does nothing.
        SpeakStreamNumber_Integer = 0
    End Sub

    ''' <summary>
    ''' Asks Windows to power off: the shut down privilege first, then ExitWindowsEx.
    ''' </summary>
    Public Sub Shut_Down()
        Dim tp As TokPriv1Luid
        Dim hproc As IntPtr = GetCurrentProcess()
        Dim htok As IntPtr = IntPtr.Zero
        ' The token is opened with the rights to read and change its privileges.
        OpenProcessToken(hproc, TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY, htok)
        tp.Count = 1
        ' Luid starts at 0 and LookupPrivilegeValue fills it in through the ByRef argument.
        tp.Luid = 0
        tp.Attr = SE_PRIVILEGE_ENABLED
        ' Nothing as host looks the privilege up on this computer.
        LookupPrivilegeValue(Nothing, SE_SHUTDOWN_NAME, tp.Luid)
        ' False keeps the other privileges as they are and switches on the one in tp.
        AdjustTokenPrivileges(htok, False, tp, 0, IntPtr.Zero, IntPtr.Zero)
        ' EWX_FORCE ends programs without asking them, and EWX_POWEROFF turns the power off after
        ' shut down.
        ExitWindowsEx(EWX_SHUTDOWN Or EWX_POWEROFF Or EWX_FORCE, 0)
    End Sub

    ''' <summary>
    ''' Codes of WM_MyMsg sent by another copy (ModuleFirst) or by the browser and Explorer entries.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Hotkey and clipboard chain messages are taken first; a handled one does not reach the
        ' base class.
        If HandleSystemMessage(m) Then Exit Sub
        If m.Msg = WM_MyMsg Then
            Select Case m.WParam.ToInt32
                Case 99
                    ' 99 removes the Run value, the same one the Auto Start menu item writes, so
                    ' the program no longer starts with Windows.
                    Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run").DeleteValue(AppLatinName_Str, False)
                Case 100
                    ' 100 starts a reading only when idle, so it never pauses one.
                    If SpeakState_UInt16 = 0 Then ButtonSpeak_Click(ButtonSpeak, New EventArgs)
                Case 101
                    MainForm_MenuStrip1_SelectVoice_SelectVoice_Click(MainForm_MenuStrip1_SelectVoice_SelectVoice, New EventArgs)
                Case 102
                    ' 102 only acts on a reading in progress, switching it between paused and
                    ' resumed.
                    If SpeakState_UInt16 <> 0 Then ButtonSpeak_Click(ButtonSpeak, New EventArgs)
                Case 103
                    ButtonStop_Click(ButtonStop, New EventArgs)
                Case 109
                    ' 109 puts the cursor at the start with no selection, so the next reading
                    ' begins at the top.
                    TextBox1.Select(0, 0)
            End Select
            ' The program's own message is not passed on to the base class.
            Exit Sub
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' Opens a text file into the box. The filter chosen gives the text encoding (1 ANSI, 2
    ''' Unicode, 3 Unicode big endian, 4 UTF-8); a byte order mark in the file still decides.
    ''' </summary>
    Public Sub ButtonOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOpen.Click, MainForm_MenuStrip1_File_Open.Click, ToolStripMenuItem_Open.Click
        On Error GoTo L0
        Dim Open_OpenFileDialog As New OpenFileDialog
        Open_OpenFileDialog.Filter = z(Text_documents_Integer) & " (ANSI)|*.txt|" & z(Text_documents_Integer) & " (Unicode)|*.txt|" & z(Text_documents_Integer) & " (Unicode big endian)|*.txt|" & z(Text_documents_Integer) & " (UTF-8)|*.txt|*.*|*.*"
        ' An index below 1, as on a first start, opens the dialog on the ANSI filter.
        Open_OpenFileDialog.FilterIndex = IIf(MainControlsSet.RadioIndexOpenTextFileType_UInt16 < 1, 1, MainControlsSet.RadioIndexOpenTextFileType_UInt16)
        Open_OpenFileDialog.InitialDirectory = MainControlsSet.OpenPath_String
        If Open_OpenFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The fifth filter, all files, keeps the encoding chosen before.
        If Open_OpenFileDialog.FilterIndex <= 4 Then MainControlsSet.RadioIndexOpenTextFileType_UInt16 = Open_OpenFileDialog.FilterIndex
        ' The folder is remembered for the next Open and saved at exit.
        MainControlsSet.OpenPath_String = Path.GetDirectoryName(Open_OpenFileDialog.FileName)
        TextBox1.Text = ReadTextFile(Open_OpenFileDialog.FileName, MainControlsSet.RadioIndexOpenTextFileType_UInt16)
        TextBox1.Select(0, 0)
        Exit Sub
' An error, such as an unreadable file, lands here and shows its description.
L0:
        MessageBox.Show(Err.Description, MyApp.Msg_BoxTitle_String)
    End Sub

    ''' <summary>
    ''' Reads a text file in the encoding of the radio index 1 to 4.
    ''' </summary>
    Public Function ReadTextFile(ByVal FileName_String As String, ByVal EncodingIndex_UShort As UInt16) As String
        Dim Text_Encoding As System.Text.Encoding
        Select Case EncodingIndex_UShort
            Case 2
                Text_Encoding = System.Text.Encoding.Unicode
            Case 3
                Text_Encoding = System.Text.Encoding.BigEndianUnicode
            Case 4
                Text_Encoding = System.Text.Encoding.UTF8
            Case Else
                Text_Encoding = System.Text.Encoding.Default
        End Select
        ' The True argument lets a byte order mark choose the encoding: a file with a UTF-8 mark
        ' is read as UTF-8 even under index 1, which uses the system's default code page.
        Dim Text_StreamReader As New StreamReader(FileName_String, Text_Encoding, True)
        ' Assigning to the function name sets its return value, which is given back when the
        ' function ends.
        ReadTextFile = Text_StreamReader.ReadToEnd
        Text_StreamReader.Close()
    End Function

    Private Sub MainForm_MenuStrip1_File_SaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_File_SaveAs.Click
        On Error GoTo L0
        SaveFileDialog1.Filter = z(Text_documents_Integer) & " (UTF-8)|*.txt|*.*|*.*"
        SaveFileDialog1.InitialDirectory = MainControlsSet.SavePath_String
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' Encoding.UTF8 writes a byte order mark, so ReadTextFile detects the encoding on opening
        ' the file later, whatever filter is chosen.
        System.IO.File.WriteAllText(SaveFileDialog1.FileName, TextBox1.Text, System.Text.Encoding.UTF8)
        ' The folder is remembered only after the file was written.
        MainControlsSet.SavePath_String = Path.GetDirectoryName(SaveFileDialog1.FileName)
        Exit Sub
L0:
        MessageBox.Show(Err.Description, MyApp.Msg_BoxTitle_String)
    End Sub

    Private Sub Cut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_File_Cut.Click, ToolStripMenuItem_Cut.Click
        TextBox1.Cut()
    End Sub

    Private Sub Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_File_Copy.Click, ToolStripMenuItem_Copy.Click
        TextBox1.Copy()
    End Sub

    Private Sub Paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_File_Paste.Click, ToolStripMenuItem_Paste.Click
        TextBox1.Paste()
    End Sub

    Private Sub Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_File_Delete.Click, ToolStripMenuItem_Delete.Click
        ' Replacing the selection with "" deletes it; with no selection nothing changes.
        TextBox1.SelectedText = ""
    End Sub

    Private Sub SelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_File_SelectAll.Click, ToolStripMenuItem_SelectAll.Click
        TextBox1.SelectAll()
    End Sub

    Private Sub TextBox1Font_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Settings_TextBox1Font.Click, ToolStripMenuItem_TextBox1Font.Click
        ' ShowColor lets the same dialog set the text colour along with the font.
        FontDialog1.ShowColor = True
        FontDialog1.Font = TextBox1.Font
        FontDialog1.Color = TextBox1.ForeColor
        If FontDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        TextBox1.Font = FontDialog1.Font
        TextBox1.ForeColor = FontDialog1.Color
        ' The choice goes into MainControlsSet, which SaveMainControlsSet writes at exit.
        MainControlsSet.FontName_String = FontDialog1.Font.Name
        MainControlsSet.FontSize_Single = FontDialog1.Font.Size
        MainControlsSet.Style_FontStyle = FontDialog1.Font.Style
        MainControlsSet.gdiCharSet_Byte = FontDialog1.Font.GdiCharSet
        MainControlsSet.ForeColor_Color = FontDialog1.Color
    End Sub

    Private Sub TextBox1BackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Settings_TextBox1BackColor.Click, ToolStripMenuItem_TextBox1BackColor.Click
        ColorDialog1.Color = TextBox1.BackColor
        If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        TextBox1.BackColor = ColorDialog1.Color
        MainControlsSet.TextBackColor_Color = ColorDialog1.Color
    End Sub

    ''' <summary>
    ''' The ticked item puts the program under the user's Run key; unticked it is taken away.
    ''' </summary>
    Private Sub MainForm_MenuStrip1_Settings_AutoStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Settings_AutoStart.Click
        On Error Resume Next
        ' The tick is switched by hand here, and the Run key then follows it.
        MainForm_MenuStrip1_Settings_AutoStart.Checked = Not MainForm_MenuStrip1_Settings_AutoStart.Checked
        MainControlsSet.AutoStart_Boolean = MainForm_MenuStrip1_Settings_AutoStart.Checked
        Dim Run_RegistryKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        If MainControlsSet.AutoStart_Boolean Then
            ' The path is quoted so a folder name with spaces still starts the program.
            Run_RegistryKey.SetValue(AppLatinName_Str, """" & Application.ExecutablePath & """")
        Else
            ' False asks for no error when the value is missing.
            Run_RegistryKey.DeleteValue(AppLatinName_Str, False)
        End If
        Run_RegistryKey.Close()
    End Sub

    Private Sub MainForm_MenuStrip1_Settings_ExitShutDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Settings_Exit.Click, MainForm_MenuStrip1_Settings_ShutDown.Click
        Dim Item_ToolStripMenuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        ' Each item switches on its own; when both are ticked, AfterReadingOrConversion exits.
        Item_ToolStripMenuItem.Checked = Not Item_ToolStripMenuItem.Checked
        MainControlsSet.ExitApp_Boolean = MainForm_MenuStrip1_Settings_Exit.Checked
        MainControlsSet.ShutDown_Boolean = MainForm_MenuStrip1_Settings_ShutDown.Checked
    End Sub

    Private Sub TimerTextBoxLength_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerTextBoxLength.Tick
        ' The length is also kept in TextBoxLen_Int32 for other code.
        TextBoxLen_Int32 = TextBox1.TextLength
        LabelTextBoxLength.Text = z(Text_Length_Integer) & ":" & TextBoxLen_Int32
        ' Only while reading, not while paused; the count runs from SpeakStartTime_Date, so paused
        ' time shows up once the reading resumes.
        If SpeakState_UInt16 = 1 Then LabelElapsedTime.Text = GetTimeStr(DateDiff(DateInterval.Second, SpeakStartTime_Date, Now))
    End Sub

    ''' <summary>
    ''' A right click on the tray icon opens the tray menu at the pointer.
    ''' </summary>
    Private Sub AppNotifyIcon_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AppNotifyIcon.MouseUp
        If e.Button <> MouseButtons.Right Then Exit Sub
        ' Closing first makes Show open a new tray menu window, which then appears at the pointer.
        FormTrayMenu.Close()
        FormTrayMenu.Show()
    End Sub

    ''' <summary>
    ''' Loads the version page once; a newer version named there shows the download link.
    ''' </summary>
    Private Sub TimerCheckUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCheckUpdate.Tick
        On Error Resume Next
        ' One-shot: the version page is loaded once per start.
        TimerCheckUpdate.Enabled = False
        WebBrowserUpdate.Navigate(CheckUpdateURL_Str)
    End Sub

    Private Sub WebBrowserUpdate_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowserUpdate.DocumentCompleted
        On Error Resume Next
        ' An error, such as a page with no body, is skipped and the link stays as it was.
        LinkLabelNewVersion.Visible = IsNewerVersion(WebBrowserUpdate.Document.Body.InnerText)
    End Sub

    ''' <summary>
    ''' True when the page text names a version (eight digits, year month day) newer than this
    ''' program's AppVersion_String.
    ''' </summary>
    Friend Function IsNewerVersion(ByVal PageText_String As String) As Boolean
        ' Appending "" turns Nothing into "", which has no match and gives False.
        Dim Version_Match As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(PageText_String & "", "\d{8}")
        If Not Version_Match.Success Then Return False
        ' Eight-digit strings compare ordinally digit by digit, so "12345679" is newer than
        ' "12345678"; the first eight-digit run on the page is the one compared.
        Return String.CompareOrdinal(Version_Match.Value, AppVersion_String) > 0
    End Function

    Private Sub LinkLabelNewVersion_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelNewVersion.LinkClicked
        GoToDownloadNewVersion()
    End Sub

    ''' <summary>
    ''' Shows the ad pages while ads are included and not disabled, and not while a window has
    ''' paused them (isPauseAds_Boolean).
    ''' </summary>
    Friend Sub TimerAdsShow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAdsShow.Tick
        On Error Resume Next
        ' Ads hide while a window pauses them, when the build has none, or when the user has
        ' disabled them.
        If isPauseAds_Boolean Or Not Ads_IncludeAds_Boolean Or MainControlsSet.DisableAds_Boolean Then
            WebBrowserAds.Visible = False
            Exit Sub
        End If
        ' The set page is loaded once; after the first navigation Url is set, and later ticks skip
        ' it.
        If WebBrowserAdsCheck.Url Is Nothing Then WebBrowserAdsCheck.Navigate(Ads_WebBrowserAdsCheckUrl_Str)
        ' The ad browser shows only once it has been sent to a page.
        WebBrowserAds.Visible = Not WebBrowserAds.Url Is Nothing
    End Sub

    ''' <summary>
    ''' The ad set page names the ad page, relative to Ads_URLHeader_Str.
    ''' </summary>
    Private Sub WebBrowserAdsCheck_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowserAdsCheck.DocumentCompleted
        On Error Resume Next
        ' Trim removes spaces around the page name; a blank body navigates nowhere and the ads
        ' stay hidden.
        Dim AdsPage_String As String = Trim(WebBrowserAdsCheck.Document.Body.InnerText)
        If AdsPage_String <> "" Then WebBrowserAds.Navigate(Ads_URLHeader_Str & AdsPage_String)
    End Sub

    ''' <summary>
    ''' Fills the voice-by-language list: its title, all languages, each language, add a voice and
    ''' the unknown language.
    ''' </summary>
    Private Sub LoadComboBoxSelectVoice()
        ComboBoxSelectVoice.Items.Clear()
        ComboBoxSelectVoice.Items.Add(Select_Voice_by_Language_Str)
        ComboBoxSelectVoice.Items.Add(All_Language_Str)
        ' The loop bound is inclusive, so every row of the language table is added by its name in
        ' column 0.
        For i As Integer = 0 To LanguageNameIDLastIndex_Int16
            ComboBoxSelectVoice.Items.Add(AllWindowsLanguageNameID_Str(i, 0))
        Next
        ComboBoxSelectVoice.Items.Add(Add_Voice_Str)
        ComboBoxSelectVoice.Items.Add(LanguageUnknownName_Str)
        ' The title item shows until the user picks another.
        ComboBoxSelectVoice.SelectedIndex = 0
        ' The list opens wide enough for its widest item, beside the narrow arrow.
        ComboBoxSelectVoice.DropDownWidth = ComboBoxSelectVoice.Items.Cast(Of String).Max(Function(Item_String) TextRenderer.MeasureText(Item_String, ComboBoxSelectVoice.Font).Width) + SystemInformation.VerticalScrollBarWidth
    End Sub

    ''' <summary>
    ''' All languages opens the voice popup, add a voice the download page; a language (or the
    ''' unknown one) makes its first SAPI 5.1 voice the current voice.
    ''' </summary>
    Private Sub ComboBoxSelectVoice_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxSelectVoice.SelectionChangeCommitted
        On Error Resume Next
        ' The picked text is read before the selection goes back to the title.
        Dim Item_String As String = ComboBoxSelectVoice.Text
        ' Going back to the title lets the same item be picked again and keeps the title in view.
        ComboBoxSelectVoice.SelectedIndex = 0
        Select Case Item_String
            Case Select_Voice_by_Language_Str
                Exit Sub
            Case All_Language_Str
                MainForm_MenuStrip1_SelectVoice_SelectVoice_Click(MainForm_MenuStrip1_SelectVoice_SelectVoice, New EventArgs)
                Exit Sub
            Case Add_Voice_Str
                MainForm_MenuStrip1_SelectVoice_DownLoadTTS_Click(MainForm_MenuStrip1_SelectVoice_DownLoadTTS, New EventArgs)
                Exit Sub
        End Select
        Dim LanguageID_String As String = ""
        ' The language id is looked up in column 1 of the table; the unknown language item matches
        ' no row and keeps "", which matches voices whose language could not be read.
        For i As Integer = 0 To LanguageNameIDLastIndex_Int16
            If AllWindowsLanguageNameID_Str(i, 0) = Item_String Then LanguageID_String = AllWindowsLanguageNameID_Str(i, 1)
        Next
        Dim Index_Integer As Integer = 0
        ' Index_Integer counts voices in GetVoices order, the order SetSpVoiceV5ToCurrentVoice
        ' uses to pick the voice again.
        For Each Token As SpeechLib.ISpeechObjectToken In SpVoiceV5.GetVoices()
            If GetVoiceLanguageID(Token) = LanguageID_String Then
                ChangeVoice_TTS_Set.ver_UInt16 = 51
                ChangeVoice_TTS_Set.id_UInt16 = Index_Integer
                ChangeVoice_TTS_Set.name_String = Token.GetDescription()
                ' 50 on the 0 to 100 scale is SAPI 5.1 rate 0, the normal speed.
                ChangeVoice_TTS_Set.rate_Integer = (0 + 10) * 5
                ' The new voice keeps the volume the main voice has now.
                ChangeVoice_TTS_Set.volume_Integer = SpVoiceV5.Volume
                ' The first voice of the language becomes current; if none matches, the loop ends
                ' and nothing changes.
                SetLabelTTSName()
                Exit Sub
            End If
            Index_Integer = Index_Integer + 1
        Next
    End Sub

    ''' <summary>
    ''' The primary language id, two hex digits as in AllWindowsLanguageNameID_Str, of the
    ''' language code that ends the voice's id (e.g. "gmw/en-US" gives "09"); "" when unknown.
    ''' </summary>
    Private Function GetVoiceLanguageID(ByVal Token As SpeechLib.ISpeechObjectToken) As String
        On Error GoTo L0
        ' The text after the last "/" up to any "+" is taken as a culture name; an id with no "/"
        ' is taken whole, and an unknown name makes CultureInfo throw and lands at L0.
        Dim Code_String As String = Token.Id.Substring(Token.Id.LastIndexOf("/") + 1).Split("+"c)(0)
        ' The primary language is the low 10 bits of the LCID, written in hex with two digits:
        ' "fr-FR" has LCID &H40C, giving &HC and "0C".
        Return Hex(New System.Globalization.CultureInfo(Code_String).LCID And &H3FF).PadLeft(2, "0"c)
L0:
        Return ""
    End Function

    ''' <summary>
    ''' How many more times the sounding alarm rings and says its sentence; the daily alarm sounds
    ''' SayatMinuteEveryDayTimes_UInt16 times in a row, every other alarm once.
    ''' </summary>
    Private AlarmSayTimesLeft_UInt16 As UInt16
    ''' <summary>
    ''' The SAPI 5.1 voice that says the time, beside DirectSSv40_SayTime for SAPI 4.0; the
    ''' conversion has SPVoicev51_01.
    ''' </summary>
    Private WithEvents SpVoiceV5_SayTime As SpeechLib.SpVoice

    Private Sub MainForm_MenuStrip1_Settings_SetAlarmClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Settings_SetAlarmClock.Click
        FormSetAlarmClock.Show()
    End Sub

    ''' <summary>
    ''' Reads the alarm settings of Software\GalteZo\SetalarmClock into sTime; on a first start
    ''' no alarm is set and the sentence parts come from the interface language, so this runs
    ''' after the language file is read.
    ''' </summary>
    Friend Shared Sub LoadAlarmClockSet()
        ' Shared, so FormSetAlarmClock can read the settings again through the class.
        Dim key As Microsoft.Win32.RegistryKey
        key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\GalteZo\SetalarmClock", False)
        If key Is Nothing Then
            ' The sentence parts come from the current language file, so they are translated on a
            ' first start.
            sTime.SaySentence_String = z(Time_is_Integer)
            sTime.SaySentenceHour_String = FormSetAlarmClock_TextBoxSaySentenceHour_Text_Str
            sTime.SaySentenceMinute_String = z(minutes_Integer)
            sTime.MusicFile_String = ""
            sTime.SayatIntervalMinutes_Long = 60
            sTime.SayatHourEveryDay_Integer = 7
            sTime.SayatMinuteEveryDayTimes_UInt16 = 1
        Else
            ' Each stored value is converted to its field's type; a missing one gives Nothing,
            ' read as False, 0 or an empty string.
            sTime.isSayEveryHour_Boolean = key.GetValue("isSayEveryHour_Boolean")
            sTime.isSayEveryHalf_Boolean = key.GetValue("isSayEveryHalf_Boolean")
            sTime.isSayEveryQuarter_Boolean = key.GetValue("isSayEveryQuarter_Boolean")
            sTime.SaySentence_String = key.GetValue("SaySentence_String")
            sTime.SaySentenceHour_String = key.GetValue("SaySentenceHour_String")
            sTime.SaySentenceMinute_String = key.GetValue("SaySentenceMinute_String")
            sTime.MusicFile_String = key.GetValue("MusicFile_String")
            sTime.isSayatIntervalsOfSomeMinutes_Boolean = key.GetValue("isSayatIntervalsOfSomeMinutes_Boolean")
            sTime.SayatIntervalMinutes_Long = key.GetValue("SayatIntervalMinutes_Long")
            sTime.isSayatMinuteofEveryHour_Boolean = key.GetValue("isSayatMinuteofEveryHour_Boolean")
            sTime.SayatMinuteOfEveryHour_Integer = key.GetValue("SayatMinuteOfEveryHour_Integer")
            sTime.isSayatTimeEveryDay_Boolean = key.GetValue("isSayatTimeEveryDay_Boolean")
            sTime.SayatHourEveryDay_Integer = key.GetValue("SayatHourEveryDay_Integer")
            sTime.SayatMinuteEveryDay_Integer = key.GetValue("SayatMinuteEveryDay_Integer")
            sTime.SayatMinuteEveryDayTimes_UInt16 = key.GetValue("SayatMinuteEveryDayTimes_UInt16")
            key.Close()
        End If
        ' The intervals of N minutes count from the start of the program.
        AlarmBegin_DateTime = Now
    End Sub

    ''' <summary>
    ''' Keeps sTime in Software\GalteZo\SetalarmClock, one value per field; flags and numbers as
    ''' DWORD, the minutes interval as QWORD.
    ''' </summary>
    Friend Shared Sub SaveAlarmClockSet()
        Dim key As Microsoft.Win32.RegistryKey
        key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\GalteZo\SetalarmClock")
        ' Booleans are written as DWORD 1 or 0, which LoadAlarmClockSet reads back as True or
        ' False.
        key.SetValue("isSayEveryHour_Boolean", sTime.isSayEveryHour_Boolean, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("isSayEveryHalf_Boolean", sTime.isSayEveryHalf_Boolean, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("isSayEveryQuarter_Boolean", sTime.isSayEveryQuarter_Boolean, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("SaySentence_String", sTime.SaySentence_String, Microsoft.Win32.RegistryValueKind.String)
        key.SetValue("SaySentenceHour_String", sTime.SaySentenceHour_String, Microsoft.Win32.RegistryValueKind.String)
        key.SetValue("SaySentenceMinute_String", sTime.SaySentenceMinute_String, Microsoft.Win32.RegistryValueKind.String)
        key.SetValue("MusicFile_String", sTime.MusicFile_String, Microsoft.Win32.RegistryValueKind.String)
        key.SetValue("isSayatIntervalsOfSomeMinutes_Boolean", sTime.isSayatIntervalsOfSomeMinutes_Boolean, Microsoft.Win32.RegistryValueKind.DWord)
        ' The interval is the one value written as a QWORD, matching its Long field.
        key.SetValue("SayatIntervalMinutes_Long", sTime.SayatIntervalMinutes_Long, Microsoft.Win32.RegistryValueKind.QWord)
        key.SetValue("isSayatMinuteofEveryHour_Boolean", sTime.isSayatMinuteofEveryHour_Boolean, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("SayatMinuteOfEveryHour_Integer", sTime.SayatMinuteOfEveryHour_Integer, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("isSayatTimeEveryDay_Boolean", sTime.isSayatTimeEveryDay_Boolean, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("SayatHourEveryDay_Integer", sTime.SayatHourEveryDay_Integer, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("SayatMinuteEveryDay_Integer", sTime.SayatMinuteEveryDay_Integer, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("SayatMinuteEveryDayTimes_UInt16", sTime.SayatMinuteEveryDayTimes_UInt16, Microsoft.Win32.RegistryValueKind.DWord)
        key.Close()
    End Sub

    ''' <summary>
    ''' How many times the alarm sounds in the minute of Now_DateTime under sTime: 0 when no
    ''' setting matches, the set number of times at the daily time, else 1.
    ''' </summary>
    Friend Shared Function AlarmTimes_UInt16(ByVal Now_DateTime As Date) As UInt16
        Dim Minute_Integer As Integer = Now_DateTime.Minute
        ' The daily time is tested first, so at that minute its count wins over the hourly rules:
        ' a daily alarm of 3 at 7:00 with every-hour also ticked sounds 3 times.
        If sTime.isSayatTimeEveryDay_Boolean And Now_DateTime.Hour = sTime.SayatHourEveryDay_Integer And Minute_Integer = sTime.SayatMinuteEveryDay_Integer Then Return sTime.SayatMinuteEveryDayTimes_UInt16
        If sTime.isSayEveryHour_Boolean And Minute_Integer = 0 Then Return 1
        ' Half-hour sounds at minutes 0 and 30, and the quarter rule below at 0, 15, 30 and 45.
        If sTime.isSayEveryHalf_Boolean And Minute_Integer Mod 30 = 0 Then Return 1
        If sTime.isSayEveryQuarter_Boolean And Minute_Integer Mod 15 = 0 Then Return 1
        If sTime.isSayatMinuteofEveryHour_Boolean And Minute_Integer = sTime.SayatMinuteOfEveryHour_Integer Then Return 1
        If sTime.isSayatIntervalsOfSomeMinutes_Boolean Then
            ' Minute turns passed since AlarmBegin_DateTime; an interval of 1 sounds at every turn.
            Dim Passed_Long As Long = Now_DateTime.Ticks \ TimeSpan.TicksPerMinute - AlarmBegin_DateTime.Ticks \ TimeSpan.TicksPerMinute
            ' Passed_Long > 0 keeps the start minute itself from sounding.
            If Passed_Long > 0 And Passed_Long Mod sTime.SayatIntervalMinutes_Long = 0 Then Return 1
        End If
        Return 0
    End Function

    ''' <summary>
    ''' The spoken sentence, e.g. "Time is 14 o'clock 5 minutes".
    ''' </summary>
    Friend Shared Function SayTimeSentence_String(ByVal Sentence_String As String, ByVal Hour_String As String, ByVal SentenceHour_String As String, ByVal Minute_String As String, ByVal SentenceMinute_String As String) As String
        ' The parts are joined with single spaces, so an empty part leaves two spaces in a row.
        Return Sentence_String & " " & Hour_String & " " & SentenceHour_String & " " & Minute_String & " " & SentenceMinute_String
    End Function

    Friend Sub TimerAlarmClock_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerAlarmClock.Tick
        ' One reading of the clock, so the tests and the stored minute agree.
        Dim Now_DateTime As Date = Now
        ' The timer ticks every 60 s from the start, not on the minute turn, so two ticks can fall
        ' in one minute: that minute sounds once.
        If Format(Now_DateTime, "yyyyMMddHHmm") = LastSayTime_String Then Exit Sub
        ' 0 means no setting matches this minute.
        Dim Times_UInt16 As UInt16 = AlarmTimes_UInt16(Now_DateTime)
        If Times_UInt16 = 0 Then Exit Sub
        ' An alarm still sounding is left to finish.
        If ButtonStopAlarmClock.Visible = True Then Exit Sub
        ' The minute is recorded only when the alarm starts; a tick skipped because an alarm was
        ' still sounding can sound later in the same minute.
        LastSayTime_String = Format(Now_DateTime, "yyyyMMddHHmm")
        ' Hour and minute are plain numbers without padding: 9:05 is said as "9" and "5".
        SayHour_String = CStr(Now_DateTime.Hour)
        SayMinute_String = CStr(Now_DateTime.Minute)
        ' A stop left from the last alarm is cleared so this one can repeat.
        isToStopAlarmClock_Boolean = False
        AlarmSayTimesLeft_UInt16 = Times_UInt16
        ' The stop button shows while the alarm sounds; the tray menu's alarm entry follows it.
        ButtonStopAlarmClock.Visible = True
        ' It lies under the text-length label and the buttons below it until brought up.
        ButtonStopAlarmClock.BringToFront()
        ' A reading in progress (SpeakState_UInt16 1) waits for the alarm and goes on
        ' when it ends.
        isToRestoreSpeakingAfterSayTime_Boolean = SpeakState_UInt16 = 1
        If isToRestoreSpeakingAfterSayTime_Boolean Then
            ' The reading is paused on whichever engine reads the current voice, and
            ' RestoreSpeakingAfterSayTime resumes it.
            If Form1_TTS_Set.ver_UInt16 = 40 Then DirectSSv40_01.AudioPause() Else SpVoiceV5.Pause()
        End If
        RingAndSayTime()
    End Sub

    ''' <summary>
    ''' Rings the bell, then says the time sentence. Without SND_ASYNC_UInt32, PlaySound returns
    ''' when the bell has played.
    ''' </summary>
    Private Sub RingAndSayTime()
        ' With no bell file, only the sentence is said.
        If sTime.MusicFile_String <> "" Then PlaySound(sTime.MusicFile_String, IntPtr.Zero, SND_FILENAME_UInt32)
        ' False makes SaySentence use the alarm voices, whose end events run SayTimeEnd.
        SaySentence(SayTimeSentence_String(sTime.SaySentence_String, SayHour_String, sTime.SaySentenceHour_String, SayMinute_String, sTime.SaySentenceMinute_String), False)
    End Sub

    ''' <summary>
    ''' Rings TestBellSoundFile_String, then says TestSayTime_String (FormSetAlarmClock's Test
    ''' button).
    ''' </summary>
    Public Sub SayTimeTest()
        If TestBellSoundFile_String <> "" Then PlaySound(TestBellSoundFile_String, IntPtr.Zero, SND_FILENAME_UInt32)
        ' True makes a SAPI 4.0 voice use the test object, which has no end handler, so the test
        ' leaves the alarm state alone.
        SaySentence(TestSayTime_String, True)
    End Sub

    ''' <summary>
    ''' Says the sentence with the current voice (Form1_TTS_Set): SAPI 5.1 through SpVoiceV5_SayTime,
    ''' SAPI 4.0 through DirectSSv40_SayTime, or DirectSSv40_SayTimeTest for the test.
    ''' </summary>
    Private Sub SaySentence(ByVal Sentence_String As String, ByVal isTest_Boolean As Boolean)
        If Form1_TTS_Set.ver_UInt16 = 40 And isTest_Boolean Then
            ' The voice object is made on first use and then kept.
            If DirectSSv40_SayTimeTest Is Nothing Then
                DirectSSv40_SayTimeTest = New ACTIVEVOICEPROJECTLib.DirectSSClass
                DirectSSv40_SayTimeTest.Initialized = 1
            End If
            ' The current voice settings are put on again before each sentence, so the alarm
            ' follows the voice chosen since.
            SetDirectSSv40ToCurrentVoice(DirectSSv40_SayTimeTest)
            DirectSSv40_SayTimeTest.Speak(Sentence_String)
        ElseIf Form1_TTS_Set.ver_UInt16 = 40 Then
            If DirectSSv40_SayTime Is Nothing Then
                DirectSSv40_SayTime = New ACTIVEVOICEPROJECTLib.DirectSSClass
                DirectSSv40_SayTime.Initialized = 1
            End If
            SetDirectSSv40ToCurrentVoice(DirectSSv40_SayTime)
            DirectSSv40_SayTime.Speak(Sentence_String)
        Else
            If SpVoiceV5_SayTime Is Nothing Then SpVoiceV5_SayTime = New SpeechLib.SpVoiceClass
            SetSpVoiceV5ToCurrentVoice(SpVoiceV5_SayTime)
            ' Asynchronous, so the window stays responsive; the purge drops a sentence still being
            ' said.
            SpVoiceV5_SayTime.Speak(Sentence_String, SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync Or SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        End If
    End Sub

    ''' <summary>
    ''' Gives a voice object of its own the current voice (Form1_TTS_Set). For SAPI 4.0
    ''' rate_Integer is the engine's Speed and volume_Integer its VolumeLeft.
    ''' </summary>
    Friend Shared Sub SetDirectSSv40ToCurrentVoice(ByVal DirectSSv40 As ACTIVEVOICEPROJECTLib.DirectSS)
        DirectSSv40.Select(Form1_TTS_Set.id_UInt16)
        DirectSSv40.Speed = Form1_TTS_Set.rate_Integer
        DirectSSv40.VolumeLeft = Form1_TTS_Set.volume_Integer
        DirectSSv40.VolumeRight = Form1_TTS_Set.volume_Integer
    End Sub

    ''' <summary>
    ''' The same for SAPI 5.1, whose rates run from -10 to 10, stored as (rate + 10) * 5.
    ''' </summary>
    Friend Shared Sub SetSpVoiceV5ToCurrentVoice(ByVal SpVoice As SpeechLib.SpVoice)
        ' SAPI 5.1 voices are picked by their index in GetVoices.
        SpVoice.Voice = SpVoice.GetVoices.Item(Form1_TTS_Set.id_UInt16)
        SpVoice.Rate = Form1_TTS_Set.rate_Integer \ 5 - 10
        SpVoice.Volume = Form1_TTS_Set.volume_Integer
    End Sub

    Private Sub SpVoiceV5_SayTime_EndStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles SpVoiceV5_SayTime.EndStream
        SayTimeEnd()
    End Sub

    Private Sub DirectSSv40_SayTime_AudioStop(ByVal hi As Integer, ByVal lo As Integer) Handles DirectSSv40_SayTime.AudioStop
        SayTimeEnd()
    End Sub

    ''' <summary>
    ''' The sentence has been said: the alarm sounds again while it has times left, else it ends
    ''' and the paused reading goes on. The test and a stopped alarm leave the stop button hidden
    ''' and end here.
    ''' </summary>
    Private Sub SayTimeEnd()
        ' A hidden button means a test or a stopped alarm, so the end is ignored.
        If ButtonStopAlarmClock.Visible = False Then Exit Sub
        ' Counting down before the test: an alarm of 3 says its sentence three times, leaving 2,
        ' then 1, then 0.
        AlarmSayTimesLeft_UInt16 = AlarmSayTimesLeft_UInt16 - 1
        If AlarmSayTimesLeft_UInt16 > 0 And isToStopAlarmClock_Boolean = False Then
            RingAndSayTime()
            Exit Sub
        End If
        ' Hiding the button ends the alarm, and TimerAlarmClock_Tick can start the next one.
        ButtonStopAlarmClock.Visible = False
        RestoreSpeakingAfterSayTime()
    End Sub

    Private Sub RestoreSpeakingAfterSayTime()
        If isToRestoreSpeakingAfterSayTime_Boolean = False Then Exit Sub
        ' Cleared first, so a second end or stop does not resume a reading paused by the user.
        isToRestoreSpeakingAfterSayTime_Boolean = False
        If Form1_TTS_Set.ver_UInt16 = 40 Then DirectSSv40_01.AudioResume() Else SpVoiceV5.Resume()
    End Sub

    ''' <summary>
    ''' Stops the sounding alarm: cuts the sentence and lets a paused reading go on. FormTrayMenu
    ''' and MenuForm call it for their "Stop telling time" entry.
    ''' </summary>
    Public Sub ButtonStopAlarmClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStopAlarmClock.Click
        ' Seen by SayTimeEnd should an end event still arrive, so no further repeat starts.
        isToStopAlarmClock_Boolean = True
        ' With the button hidden, SayTimeEnd ignores the end event of the cut sentence.
        ButtonStopAlarmClock.Visible = False
        ' Speaking nothing with purge cuts what SAPI 5.1 is saying; AudioReset does it for 4.0.
        If SpVoiceV5_SayTime IsNot Nothing Then SpVoiceV5_SayTime.Speak("", SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        If DirectSSv40_SayTime IsNot Nothing Then DirectSSv40_SayTime.AudioReset()
        RestoreSpeakingAfterSayTime()
    End Sub

    ''' <summary>
    ''' Reads aloud the next file of the list that FormSpeakFilesList filled (slots 1 to
    ''' SpeakFilesListSelectedFilesNumberBatch_Integer): its text goes into TextBox1 in the chosen
    ''' encoding, its name into LabelSpeakFilesListFileName, and the reading starts.
    ''' </summary>
    Public Sub SpeakFilesList()
        ' The slot is advanced before reading, so the index always names the file in the box.
        SpeakFilesListCurrentFilesIndexBatch_Integer += 1
        ' The encoding is the radio index of FormSpeakFilesList, as ReadTextFile takes it.
        TextBox1.Text = ReadTextFile(SpeakFilesListTextFileBatch_String(SpeakFilesListCurrentFilesIndexBatch_Integer), SpeakFilesListEncoding_UShort)
        ' A reading still going on (the list was started during one) is stopped first, so that the
        ' button starts this file instead of pausing; Stop ends lists, so the flag is set again.
        If SpeakState_UInt16 <> 0 Then
            ButtonStop_Click(ButtonStop, New EventArgs)
            isReadingAloudFileList_Boolean = True
        End If
        ' The label is set after any Stop, which empties it.
        LabelSpeakFilesListFileName.Text = SpeakFilesListTextFileNameBatch_String(SpeakFilesListCurrentFilesIndexBatch_Integer)
        ' The state is 0 here, so the click starts a new reading of the whole file from the
        ' cursor, which setting Text put at the start.
        ButtonSpeak_Click(ButtonSpeak, New EventArgs)
        ' An empty file starts no reading, so no end comes for it: the list goes on at once.
        If SpeakState_UInt16 = 0 Then SpeakFilesListNext()
    End Sub

    ''' <summary>
    ''' Called when a reading ends while isReadingAloudFileList_Boolean is set: reads the next
    ''' selected file, or ends the list after the last one, and the after-reading action runs.
    ''' </summary>
    Public Sub SpeakFilesListNext()
        ' With 3 files, the ends of slots 1 and 2 read the next file, and the end of slot 3 ends
        ' the list.
        If SpeakFilesListCurrentFilesIndexBatch_Integer < SpeakFilesListSelectedFilesNumberBatch_Integer Then
            SpeakFilesList()
        Else
            isReadingAloudFileList_Boolean = False
            LabelSpeakFilesListFileName.Text = ""
            ' The after-reading action runs once, after the last file.
            AfterReadingOrConversion()
        End If
    End Sub

    Private Sub MainForm_MenuStrip1_Speak_SpeakFilesList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Speak_SpeakFilesList.Click, ToolStripMenuItem_SpeakFilesList.Click
        FormSpeakFilesList.Show()
    End Sub

    Private Sub MainForm_MenuStrip1_Speak_SlideSpeakWords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Speak_SlideSpeakWords.Click
        SlideReadAloud.Show()
    End Sub

    ''' <summary>
    ''' Raised when SaveTextAsSoundFile has finished its file, or has been stopped (the file is then
    ''' deleted). FormBatchText2Sound starts its next file from here.
    ''' </summary>
    Public Event SoundFileSaved(ByVal SoundFile_String As String, ByVal isStopped_Boolean As Boolean)

    Private m_Writer As MP3MMedia.Mp3Writer
    ''' <summary>
    ''' The button's text before it turned into Stop Conversion, restored by EndConvert.
    ''' </summary>
    Private ButtonConvertText_String As String
    ''' <summary>
    ''' True when the conversion was started by this window's Convert commands, which show the
    ''' result in PlayConvertedFile; False when another window called SaveTextAsSoundFile.
    ''' </summary>
    Private isConvertText_Boolean As Boolean

    Private Sub ButtonConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConvert.Click, MainForm_MenuStrip1_File_Convert.Click
        ' While converting its own text, the button reads "Stop Conversion"; a batch's file is not its own.
        If TimerMonitorWavFile.Enabled And isConvertText_Boolean Then
            StopConvert()
            Exit Sub
        End If
        ' The whole text box is converted.
        ConvertText(TextBox1.Text)
    End Sub

    Private Sub ConvertSelectedText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_File_ConvertSelectedText.Click, ToolStripMenuItem_ConvertSelectedText.Click
        ' An empty selection gets the cannot-convert message from ConvertText.
        ConvertText(TextBox1.SelectedText)
    End Sub

    Private Sub ConvertParagraphCircularly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_File_ConvertParagraphCircularly.Click, ToolStripMenuItem_ConvertParagraphCircularly.Click
        ' Fewer than 2 repeats would make the paragraph copy the same as the text, so the user is
        ' told to raise the count instead.
        If NumericUpDownSpeakTimes.Value < 2 Then
            MessageBox.Show(z(Convert_text_to_MP3_or_WAV_file_in_accordance_with_Integer), MyApp.Msg_BoxTitle_String, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The text with its paragraphs repeated is converted like any other.
        ConvertText(GetParagraphCircularlyText(TextBox1.Text, NumericUpDownSpeakTimes.Value))
    End Sub

    Private Sub MainForm_MenuStrip1_File_Wav2Mp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_File_Wav2Mp3.Click
        WavToMp3.Show()
    End Sub

    ''' <summary>
    ''' Each non-empty paragraph (line) of the text, Times_Integer times in a row, in order.
    ''' </summary>
    Public Function GetParagraphCircularlyText(ByVal Text_String As String, ByVal Times_Integer As Integer) As String
        Dim Paragraphs_String As New System.Text.StringBuilder
        ' CRs are removed and the text is split at LFs, so both CR LF and LF line breaks work;
        ' each line then ends in CR LF.
        For Each Paragraph_String As String In Split(Text_String.Replace(vbCr, ""), vbLf)
            If Paragraph_String.Trim() <> "" Then
                ' For "a" CR LF CR LF "b" and 2 times, the result is "a", "a", "b", "b", each
                ' followed by CR LF; the blank line is dropped.
                For i As Integer = 1 To Times_Integer
                    Paragraphs_String.Append(Paragraph_String & vbCrLf)
                Next
            End If
        Next
        Return Paragraphs_String.ToString()
    End Function

    ''' <summary>
    ''' Asks for the target file in the Save As dialog (MP3 or WAV, bit rate) and converts the text.
    ''' </summary>
    Private Sub ConvertText(ByVal Text_String As String)
        ' One conversion at a time: a second request while one runs is ignored without a message.
        If TimerMonitorWavFile.Enabled Then
            Exit Sub
        End If
        If Text_String.Trim() = "" Then
            MessageBox.Show(z(Text_can_not_be_converted_to_an_audio_file_Integer), MyApp.Msg_BoxTitle_String, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Texts longer than LimitedMaxLength_Int are refused before any dialog.
        If Text_String.Length > LimitedMaxLength_Int Then
            MessageBox.Show(z(Text_is_too_long_to_convert_Integer), MyApp.Msg_BoxTitle_String, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If MainControlsSet.SavePath_String = "" Then
            ' My Documents is the first folder offered.
            MainControlsSet.SavePath_String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        End If
        Dim SaveAs_Dialog As New DialogClass.SaveAs
        SaveAs_Dialog.SaveAsTitle_Str = z(Convert_text_to_MP3_or_WAV_file_Integer)
        SaveAs_Dialog.SaveAsEncodingText_Str = DialogClass_SaveAs_Encoding_Text_Str
        SaveAs_Dialog.SaveAsMp3BitRateText_Str = DialogClass_SaveAs_Mp3BitRate_Text_Str
        SaveAs_Dialog.Filter = "MP3 (*.mp3)|*.mp3|WAV (*.wav)|*.wav"
        ' Filter 1 is MP3 and 2 is WAV, the order of the Filter string.
        SaveAs_Dialog.FilterIndex = MainControlsSet.SaveFileExt_Integer
        SaveAs_Dialog.lpstrInitialDir = MainControlsSet.SavePath_String
        ' Proposes a name made of the date and time, with the extension of the type used last.
        If MainControlsSet.SaveFileExt_Integer = 2 Then
            SaveAs_Dialog.DefaultExt = "wav"
        Else
            SaveAs_Dialog.DefaultExt = "mp3"
        End If
        ' A new name each time, so a conversion does not overwrite the last one unless the user
        ' picks it.
        SaveAs_Dialog.FileName = IO.Path.Combine(MainControlsSet.SavePath_String, GetaUniqueStr() & "." & SaveAs_Dialog.DefaultExt)
        SaveAs_Dialog.Mp3BitRate_UInt16 = MainControlsSet.Mp3BitRate_UInt16
        SaveAs_Dialog.RadioIndexMp3TextEncodingType_UInt16 = MainControlsSet.RadioIndexMp3TextEncodingType_UInt16
        If SaveAs_Dialog.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If
        ' The choices are kept for the next conversion and saved at exit.
        MainControlsSet.SaveFileExt_Integer = SaveAs_Dialog.FilterIndex
        MainControlsSet.SavePath_String = IO.Path.GetDirectoryName(SaveAs_Dialog.FileName)
        MainControlsSet.Mp3BitRate_UInt16 = SaveAs_Dialog.Mp3BitRate_UInt16
        MainControlsSet.RadioIndexMp3TextEncodingType_UInt16 = SaveAs_Dialog.RadioIndexMp3TextEncodingType_UInt16

        ' False means a SAPI 4.0 voice, and no conversion starts.
        If Not SaveTextAsSoundFile(Text_String, SaveAs_Dialog.FileName) Then
            MessageBox.Show(z(TTS4_failed_to_create_the_audio_file_Integer), MyApp.Msg_BoxTitle_String, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Set after SaveTextAsSoundFile, which clears it; set before, it would be lost, and
        ' EndConvert would not restore the button or show the result.
        isConvertText_Boolean = True
        ' The text is kept so EndConvert can put it back.
        ButtonConvertText_String = ButtonConvert.Text
        ButtonConvert.Text = z(Stop_Conversion_Integer)
    End Sub

    ''' <summary>
    ''' Starts writing the speech of the text, in the current voice, volume and rate, into
    ''' SoundFile_String: a name ending in ".wav" gets a WAV file, any other an MP3 file at
    ''' MainControlsSet.Mp3BitRate_UInt16 kbps (encoded from a temporary WAV file). Returns at once;
    ''' ProgressBar and LabelElapsedTime follow the work, and SoundFileSaved is raised at the end.
    ''' Returns False, and starts nothing, for a SAPI 4.0 voice: those write files through a
    ''' helper program that is not here.
    ''' </summary>
    Public Function SaveTextAsSoundFile(ByVal Text_String As String, ByVal SoundFile_String As String) As Boolean
        If Form1_TTS_Set.ver_UInt16 = 40 Then
            Return False
        End If
        ' A voice of its own, so reading aloud meanwhile does not reach the file.
        SPVoicev51_01 = New SpeechLib.SpVoice
        ' The conversion voice gets the current voice, rate and volume.
        SetSpVoiceV5ToCurrentVoice(SPVoicev51_01)

        ' The text and its length go into shared fields that other code reads.
        T2FTextStr_String = Text_String
        T2FTextLen_Integer = Text_String.Length
        ' The extension is lowercased, so ".WAV" also gives a WAV file.
        If LCase(IO.Path.GetExtension(SoundFile_String)) = ".wav" Then
            OutputFileType_Integer = 2
            WavFile_String = SoundFile_String
        Else
            OutputFileType_Integer = 1
            MP3File_String = SoundFile_String
            ' An MP3 is first spoken into a new temporary file, which EndConvert deletes.
            WavFile_String = IO.Path.GetTempFileName()
        End If
        ' The estimate is characters times the voice's bytes-per-character ratio: 1000 characters
        ' at a ratio of 2000 estimate 2,000,000 bytes; the name is built as SetLabelTTSName shows
        ' a 5.1 voice.
        EstimateWaveSize_Int64 = CLng(T2FTextLen_Integer) * GetWavTextRatio(Form1_TTS_Set.name_String & " (TTS5.1)")

        SpFileStreamV5 = New SpeechLib.SpFileStream
        ' 22,050 samples of 2 bytes per second: each second of speech adds 44,100 bytes to the WAV
        ' file.
        SpFileStreamV5.Format.Type = SpeechLib.SpeechAudioFormatType.SAFT22kHz16BitMono
        SpFileStreamV5.Open(WavFile_String, SpeechLib.SpeechStreamFileMode.SSFMCreateForWrite, False)
        ' The voice now writes into the file instead of the speakers.
        SPVoicev51_01.AudioOutputStream = SpFileStreamV5

        ' Cleared here so a call from another window is not taken as this window's own;
        ' ConvertText sets it again afterwards.
        isConvertText_Boolean = False
        isToStopConvert = False
        ' Cleared by the voice's EndStream or by StopConvert; the timers wait on it.
        isConvertingToWav = True
        ConvertStartTime_Date = Now
        ProgressBar.Value = 0
        LabelElapsedTime.Text = GetTimeStr(0)
        ' Asynchronous: the function returns while the voice writes, and the timers follow the
        ' work.
        SPVoicev51_01.Speak(Text_String, SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync)
        TimerMonitorWavFileSize.Enabled = True
        TimerMonitorWavFile.Enabled = True
        Return True
    End Function

    ''' <summary>
    ''' Stops the running conversion; the partly written file is deleted.
    ''' </summary>
    Public Sub StopConvert()
        isToStopConvert = True
        If isConvertingToWav Then
            ' Speaking nothing with purge cuts the voice, so the next tick closes the stream and
            ' EndConvert deletes the file.
            SPVoicev51_01.Speak("", SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
            ' Cleared at once so the next tick goes on without waiting for an end event.
            isConvertingToWav = False
        End If
    End Sub

    Private Sub SPVoicev51_01_EndStream() Handles SPVoicev51_01.EndStream
        ' The WAV file is complete; TimerMonitorWavFile_Tick takes it from here.
        isConvertingToWav = False
    End Sub

    ''' <summary>
    ''' The progress bar follows the growing WAV file against its estimated size.
    ''' </summary>
    Private Sub TimerMonitorWavFileSize_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMonitorWavFileSize.Tick
        LabelElapsedTime.Text = GetTimeStr(DateDiff(DateInterval.Second, ConvertStartTime_Date, Now))
        ' The estimate is 0 where the ratio table has no point for the rate (0).
        If isConvertingToWav And EstimateWaveSize_Int64 > 0 Then
            ' Percentage of the estimate, kept at 99: a file of 500,000 bytes against 2,000,000
            ' shows 25, and one past the estimate shows 99.
            WavingFileSize_Int64 = myGetFileSize(WavFile_String)
            ProgressBarValue_Integer = Math.Min(99, WavingFileSize_Int64 * 100 \ EstimateWaveSize_Int64)
            ProgressBar.Value = ProgressBarValue_Integer
        End If
    End Sub

    ''' <summary>
    ''' Waits for the voice to finish the WAV file; for MP3, then compresses it a part on each tick.
    ''' </summary>
    Private Sub TimerMonitorWavFile_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMonitorWavFile.Tick
        If isConvertingToWav Then
            ' Nothing to do until the voice has finished the WAV file.
            Exit Sub
        End If
        ' Nothing means this is the first tick after the WAV file was finished.
        If Input_WaveStream Is Nothing Then
            ' Closed first so the file can be read back, or deleted.
            SpFileStreamV5.Close()
            ' A stop or a WAV target needs no encoding, and the conversion ends here.
            If isToStopConvert Or OutputFileType_Integer = 2 Then
                EndConvert()
                Exit Sub
            End If
            ' The WAV file is reopened to be read in parts.
            Input_WaveStream = New WaveLib.WaveStream(WavFile_String)
            m_Config = New MP3MMedia.Mp3WriterConfig(Input_WaveStream.Format, MainControlsSet.Mp3BitRate_UInt16)
            ' The ID3 head is written first, and the MP3 frames are then appended after it.
            If Mp3Tag_WriteTag_Boolean Then
                AddMp3ID3TagHead(MP3File_String, Mp3Tag_Title_String, Mp3Tag_Artists_String, Mp3Tag_Year_String)
                m_Writer = New MP3MMedia.Mp3Writer(New IO.FileStream(MP3File_String, IO.FileMode.Append), m_Config)
            Else
                m_Writer = New MP3MMedia.Mp3Writer(New IO.FileStream(MP3File_String, IO.FileMode.Create), m_Config)
            End If
            ' The stream length is the 100% mark of the encoding phase.
            total_Long = Input_WaveStream.Length
            read_Long = 0
        End If

        ' A 1 MiB part per tick: a 3,000,000-byte WAV is written in three ticks showing 34, 69 and
        ' 100, and a fourth tick reads 0 and finishes.
        Dim Buffer_Byte(1048575) As Byte
        actual_Long = Input_WaveStream.Read(Buffer_Byte, 0, Buffer_Byte.Length)
        ' A stop during encoding skips the write and goes straight to the end.
        If actual_Long > 0 And Not isToStopConvert Then
            m_Writer.Write(Buffer_Byte, 0, actual_Long)
            read_Long = read_Long + actual_Long
            ProgressBar.Value = read_Long * 100 \ total_Long
            Exit Sub
        End If
        ' The writer is closed before the end tag is added, so the tag comes after the last frame.
        m_Writer.Close()
        Input_WaveStream.Close()
        Input_WaveStream = Nothing
        If isToStopConvert Then
            ' A stopped MP3 is deleted, as the event's summary states.
            IO.File.Delete(MP3File_String)
        ElseIf Mp3Tag_WriteTag_Boolean Then
            AddMp3ID3TagEnd(MP3File_String, Mp3Tag_Title_String, Mp3Tag_Artists_String, Mp3Tag_Year_String)
        End If
        EndConvert()
    End Sub

    Private Sub EndConvert()
        ' Both timers stop, ending this conversion; ConvertText accepts a new one from now on.
        TimerMonitorWavFile.Enabled = False
        TimerMonitorWavFileSize.Enabled = False
        LabelElapsedTime.Text = GetTimeStr(DateDiff(DateInterval.Second, ConvertStartTime_Date, Now))
        ProgressBar.Value = 0
        ' The temporary WAV file of an MP3, or the unfinished WAV file.
        If isToStopConvert Or OutputFileType_Integer = 1 Then
            IO.File.Delete(WavFile_String)
        End If
        ' Only conversions started in this window restore the button, show the result and run the
        ' after-conversion action.
        If isConvertText_Boolean Then
            ButtonConvert.Text = ButtonConvertText_String
            If isToStopConvert Then
                MessageBox.Show(z(User_has_stopped_the_conversion_Integer), MyApp.Msg_BoxTitle_String, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' A new window, so the file and size shown are those of this conversion.
                PlayConvertedFile.Close()
                PlayConvertedFile.Show()
                AfterReadingOrConversion()
            End If
        End If
        ' The event names the file asked for: the MP3, or the WAV for a WAV target.
        If OutputFileType_Integer = 1 Then
            RaiseEvent SoundFileSaved(MP3File_String, isToStopConvert)
        Else
            RaiseEvent SoundFileSaved(WavFile_String, isToStopConvert)
        End If
    End Sub

    Private Sub MainForm_MenuStrip1_File_TextFiles2SoundFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_File_TextFiles2SoundFiles.Click
        FormBatchText2Sound.Show()
    End Sub

    ''' <summary>
    ''' True while the main window is in the clipboard viewer chain, so it joins and leaves it once.
    ''' </summary>
    Private IsInClipboardChain_Boolean As Boolean

    ''' <summary>
    ''' SendMessage with a window handle in lParam, to pass the clipboard chain messages on.
    ''' </summary>
    Private Declare Function SendMessageHWnd Lib "user32" Alias "SendMessage" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

    Private Sub MainForm_MenuStrip1_Settings_Options_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Settings_Options.Click
        ' The dialog is modal, so the lines below run after Options has closed.
        OptionsForm.ShowDialog()
        ' The settings take the colours Options gave the window, so they are saved at exit.
        MainControlsSet.ForeColor_Color = TextBox1.ForeColor
        MainControlsSet.TextBackColor_Color = TextBox1.BackColor
        MainControlsSet.BackColor_Color = Me.BackColor
        MainControlsSet.MiddleTextColor_Color = LabelDeclare.ForeColor
        MainControlsSet.BottomTextColor_Color = LabelVolume.ForeColor
        ' Brings the two ticks and the clipboard chain in line with the watch setting.
        SetClipboardWatch()
    End Sub

    Private Sub MainForm_MenuStrip1_Settings_MonitorClipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Settings_MonitorClipboard.Click, ToolStripMenuItem_Clipboard.Click
        ' Both the menu and the context menu item switch the same setting.
        MainControlsSet.Watchclipboard_Boolean = Not MainControlsSet.Watchclipboard_Boolean
        SetClipboardWatch()
    End Sub

    ''' <summary>
    ''' The two Watch Clipboard ticks follow MainControlsSet.Watchclipboard_Boolean, and the main
    ''' window joins or leaves the clipboard viewer chain with it.
    ''' </summary>
    Private Sub SetClipboardWatch()
        MainForm_MenuStrip1_Settings_MonitorClipboard.Checked = MainControlsSet.Watchclipboard_Boolean
        ToolStripMenuItem_Clipboard.Checked = MainControlsSet.Watchclipboard_Boolean
        If MainControlsSet.Watchclipboard_Boolean Then
            ' Joining again is skipped while the window is already in the chain.
            If IsInClipboardChain_Boolean Then Exit Sub
            ' SetClipboardViewer returns the next viewer, IntPtr.Zero when this window is the
            ' first one.
            NextClipBoardViewerHWnd_IntPtr = SetClipboardViewer(Me.Handle)
            IsInClipboardChain_Boolean = True
        Else
            LeaveClipboardChain()
        End If
    End Sub

    ''' <summary>
    ''' Takes the main window out of the clipboard viewer chain, joining its neighbours.
    ''' </summary>
    Private Sub LeaveClipboardChain()
        If Not IsInClipboardChain_Boolean Then Exit Sub
        ' ChangeClipboardChain links the next viewer to the one before this window.
        ChangeClipboardChain(Me.Handle, NextClipBoardViewerHWnd_IntPtr)
        NextClipBoardViewerHWnd_IntPtr = IntPtr.Zero
        IsInClipboardChain_Boolean = False
    End Sub

    ''' <summary>
    ''' WM_HOTKEY of the speak or stop hotkey, and the clipboard chain messages. True when the
    ''' message was handled here.
    ''' </summary>
    Private Function HandleSystemMessage(ByRef m As Message) As Boolean
        Select Case m.Msg
            Case WM_HOTKEY
                ' A hotkey that is switched off or has another id is not handled, and the message
                ' goes to the base class.
                If HotKey.Speak_Boolean And m.WParam.ToInt32 = HotKey.SpeakHotKeyID_Int32 Then
                    ButtonSpeak_Click(ButtonSpeak, New EventArgs)
                    Return True
                End If
                If HotKey.Stop_Boolean And m.WParam.ToInt32 = HotKey.StopHotKeyID_Int32 Then
                    ButtonStop_Click(ButtonStop, New EventArgs)
                    Return True
                End If
            Case WM_DRAWCLIPBOARD
                ' Windows also sends this message right after SetClipboardViewer, so turning
                ' watching on reads the text already on the clipboard.
                If MainControlsSet.Watchclipboard_Boolean And Clipboard.ContainsText Then SpeakNewText(Clipboard.GetText)
                ' The message is passed on so later viewers see the change too.
                If NextClipBoardViewerHWnd_IntPtr <> IntPtr.Zero Then SendMessageHWnd(NextClipBoardViewerHWnd_IntPtr, m.Msg, m.WParam, m.LParam)
                Return True
            Case WM_CHANGECBCHAIN
                ' wParam is the window leaving the chain, lParam the one after it.
                If m.WParam = NextClipBoardViewerHWnd_IntPtr Then
                    ' The next viewer is leaving, so the one after it becomes this window's next.
                    NextClipBoardViewerHWnd_IntPtr = m.LParam
                ElseIf NextClipBoardViewerHWnd_IntPtr <> IntPtr.Zero Then
                    ' Another window is leaving, and the message is passed down the chain.
                    SendMessageHWnd(NextClipBoardViewerHWnd_IntPtr, m.Msg, m.WParam, m.LParam)
                End If
                Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Puts a text from outside (the clipboard, the IE entry's file) in the box and reads it aloud
    ''' from its start, in place of any reading going on.
    ''' </summary>
    Private Sub SpeakNewText(ByVal Text_String As String)
        ' Stop first, so ButtonSpeak_Click starts a new reading instead of pausing.
        ButtonStop_Click(ButtonStop, New EventArgs)
        TextBox1.Text = Text_String
        ' The cursor at 0 with no selection makes the reading start at the top.
        TextBox1.Select(0, 0)
        ButtonSpeak_Click(ButtonSpeak, New EventArgs)
    End Sub

    ''' <summary>
    ''' The IE entry's page writes the text to speak to the TextFileToSpeak file of the install
    ''' key (AppInfo_RegWrite); when that file is there, its text is read aloud and it is deleted.
    ''' </summary>
    Private Sub TimerIERightClick_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerIERightClick.Tick
        On Error Resume Next
        Dim RegK As Microsoft.Win32.RegistryKey
        ' On 64-bit Windows the install key is read from the 32-bit registry view under
        ' Wow6432Node.
        If OS_Bit_UInt16 = 64 Then
            RegK = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWaRE\Wow6432Node\GalteZo", False)
        Else
            RegK = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWaRE\GalteZo", False)
        End If
        If RegK Is Nothing Then Exit Sub
        ' The full path, as the file functions take it (Mono maps a backslashed path only when it
        ' is absolute).
        Dim TextFile_String As String = System.IO.Path.GetFullPath(RegK.GetValue("TextFileToSpeak", ""))
        RegK.Close()
        ' No file yet, so the next tick looks again.
        If Not System.IO.File.Exists(TextFile_String) Then Exit Sub
        ' Index 1 reads ANSI unless the file has a byte order mark.
        SpeakNewText(ReadTextFile(TextFile_String, 1))
        ' Deleting the file makes its text be read once.
        System.IO.File.Delete(TextFile_String)
    End Sub

    ''' <summary>
    ''' Reads the speak and stop hotkeys from Software\GalteZo\MainControlsSet and registers them
    ''' for the main window. Load calls it.
    ''' </summary>
    Public Sub LoadSystemWideHotKeys()
        On Error Resume Next
        Dim RegK As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\GalteZo\MainControlsSet", False)
        If Not RegK Is Nothing Then
            ' The hotkeys share the MainControlsSet key with the other settings; missing values
            ' give a switched-off hotkey with empty keys.
            HotKey.Speak_Boolean = RegK.GetValue("Speak_Boolean", 0) <> 0
            HotKey.SpeakModifiers_String = RegK.GetValue("SpeakModifiers_String", "")
            HotKey.SpeakKey_String = RegK.GetValue("SpeakKey_String", "")
            HotKey.Stop_Boolean = RegK.GetValue("Stop_Boolean", 0) <> 0
            HotKey.StopModifiers_String = RegK.GetValue("StopModifiers_String", "")
            HotKey.StopKey_String = RegK.GetValue("StopKey_String", "")
            RegK.Close()
        End If
        ' Registration happens even with no key, so switched-off hotkeys give back their atoms.
        RegSystemWideHotKeySpeak()
        RegSystemWideHotKeyStop()
    End Sub

    Public Sub SaveSystemWideHotKeyStop()
        On Error Resume Next
        Dim RegK As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\GalteZo\MainControlsSet")
        ' Written as 1 or 0 by And 1, read back with <> 0.
        RegK.SetValue("Stop_Boolean", CInt(HotKey.Stop_Boolean And 1))
        RegK.SetValue("StopModifiers_String", HotKey.StopModifiers_String & "")
        RegK.SetValue("StopKey_String", HotKey.StopKey_String & "")
        RegK.Close()
    End Sub

    Public Sub SaveSystemWideHotKeySpeak()
        On Error Resume Next
        Dim RegK As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\GalteZo\MainControlsSet")
        RegK.SetValue("Speak_Boolean", CInt(HotKey.Speak_Boolean And 1))
        RegK.SetValue("SpeakModifiers_String", HotKey.SpeakModifiers_String & "")
        RegK.SetValue("SpeakKey_String", HotKey.SpeakKey_String & "")
        RegK.Close()
    End Sub

    ''' <summary>
    ''' Registers the stop hotkey for the main window under a global atom's id; switched off, the
    ''' atom is given back (the caller has already unregistered the old hotkey).
    ''' </summary>
    Public Sub RegSystemWideHotKeyStop()
        If HotKey.Stop_Boolean Then
            ' The id is made once from a global atom, whose value lies in &HC000 to &HFFFF, the
            ' range RegisterHotKey takes for atom ids; later calls reuse it.
            If HotKey.StopHotKeyID_Int32 = 0 Then HotKey.StopHotKeyID_Int32 = GlobalAddAtom(AppLatinName_Str & "StopHotKey") And &HFFFF
            HotKey.StopModifiers_UShort = GetModifiers(HotKey.StopModifiers_String)
            ' The hotkey sends WM_HOTKEY with this id to the main window, which
            ' HandleSystemMessage checks.
            RegisterHotKey(Me.Handle.ToInt32, HotKey.StopHotKeyID_Int32, HotKey.StopModifiers_UShort, GetKeyCode(HotKey.StopKey_String))
        ElseIf HotKey.StopHotKeyID_Int32 <> 0 Then
            GlobalDeleteAtom(HotKey.StopHotKeyID_Int32)
            HotKey.StopHotKeyID_Int32 = 0
        End If
    End Sub

    Public Sub RegSystemWideHotKeySpeak()
        If HotKey.Speak_Boolean Then
            If HotKey.SpeakHotKeyID_Int32 = 0 Then HotKey.SpeakHotKeyID_Int32 = GlobalAddAtom(AppLatinName_Str & "SpeakHotKey") And &HFFFF
            HotKey.SpeakModifiers_UShort = GetModifiers(HotKey.SpeakModifiers_String)
            RegisterHotKey(Me.Handle.ToInt32, HotKey.SpeakHotKeyID_Int32, HotKey.SpeakModifiers_UShort, GetKeyCode(HotKey.SpeakKey_String))
        ElseIf HotKey.SpeakHotKeyID_Int32 <> 0 Then
            ' The hotkey is unregistered before its atom is given back.
            UnregisterHotKey(Me.Handle.ToInt32, HotKey.SpeakHotKeyID_Int32)
            GlobalDeleteAtom(HotKey.SpeakHotKeyID_Int32)
            HotKey.SpeakHotKeyID_Int32 = 0
        End If
    End Sub

    ''' <summary>
    ''' MOD_* flags of a modifiers text of the Options list, e.g. "Ctrl + Alt" gives MOD_Ctrl Or
    ''' MOD_Alt.
    ''' </summary>
    Private Function GetModifiers(ByVal Modifiers_String As String) As UInt16
        GetModifiers = 0
        ' InStr finds each word anywhere in the text, so "Ctrl + Shift" gives MOD_Shift Or
        ' MOD_Ctrl, and an empty text gives 0, no modifier.
        If InStr(Modifiers_String, "Shift") > 0 Then GetModifiers = GetModifiers Or MOD_Shift
        If InStr(Modifiers_String, "Ctrl") > 0 Then GetModifiers = GetModifiers Or MOD_Ctrl
        If InStr(Modifiers_String, "Alt") > 0 Then GetModifiers = GetModifiers Or MOD_Alt
    End Function

End Class
