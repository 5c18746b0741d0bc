Imports System.IO
Imports System.Runtime.InteropServices

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents GroupBoxButton As System.Windows.Forms.Panel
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
    Friend WithEvents TimerAlarmClock As System.Windows.Forms.Timer
    Friend WithEvents TimerLoadMainFormSet As System.Windows.Forms.Timer
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents LabelVoiceName As System.Windows.Forms.Label
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents TimerMonitortWavfile As System.Windows.Forms.Timer
    Friend WithEvents ButtonOpen As System.Windows.Forms.Button
    Friend WithEvents TimerMonitortWavfileSize As System.Windows.Forms.Timer
    Friend WithEvents ButtonStopalarmClock As System.Windows.Forms.Button
    Friend WithEvents TimerTextBoxLength As System.Windows.Forms.Timer
    Friend WithEvents LabelTextBoxLength As System.Windows.Forms.Label
    Friend WithEvents TimerIERightClick As System.Windows.Forms.Timer
    Friend WithEvents WebBrowserUpdate As System.Windows.Forms.WebBrowser
    Friend WithEvents LabelDeclare As System.Windows.Forms.Label
    Friend WithEvents TimerAdsShow As System.Windows.Forms.Timer
    Friend WithEvents WebBrowserAds As System.Windows.Forms.WebBrowser
    Friend WithEvents WebBrowserAdsCheck As System.Windows.Forms.WebBrowser
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem_Exit As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents MainForm_MenuStrip1_File_Open_ConvertParagraphCircularly As System.Windows.Forms.ToolStripMenuItem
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
    ''' The handle returned is a pseudo-handle for the calling process and needs no closing. The
    ''' function cannot fail, so it has no SetLastError.
    ''' </summary>
    <DllImport("kernel32.dll", ExactSpelling:=True)> _
    Friend Shared Function GetCurrentProcess() As IntPtr
    End Function
    ''' <summary>
    ''' Shutdown needs SeShutdownPrivilege enabled in the process token first: GetCurrentProcess,
    ''' then OpenProcessToken with TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY (&amp;H20 Or &amp;H8 =
    ''' &amp;H28), then LookupPrivilegeValue, then AdjustTokenPrivileges, and only then
    ''' ExitWindowsEx. Without this order ExitWindowsEx fails.
    ''' </summary>
    <DllImport("advapi32.dll", ExactSpelling:=True, SetLastError:=True)> _
    Friend Shared Function OpenProcessToken(ByVal h As IntPtr, ByVal acc As Integer, ByRef phtok As IntPtr) As Boolean
    End Function
    ''' <summary>
    ''' No ExactSpelling here, because this function exists as A and W variants; with the default
    ''' Ansi character set the A variant is bound. Passing Nothing as host looks the name up on the
    ''' local system. A LUID is 64 bits, so it fits in a Long.
    ''' </summary>
    <DllImport("advapi32.dll", SetLastError:=True)> _
    Friend Shared Function LookupPrivilegeValue(ByVal host As String, ByVal name As String, ByRef pluid As Long) As Boolean
    End Function
    ''' <summary>
    ''' AdjustTokenPrivileges returns True even when the privilege could not be granted; only the
    ''' last error (read through SetLastError) tells that apart. Pass disall as False so newst is
    ''' applied, and pass IntPtr.Zero for prev and relen with len 0 when the previous state is not
    ''' wanted.
    ''' </summary>
    <DllImport("advapi32.dll", ExactSpelling:=True, SetLastError:=True)> _
    Friend Shared Function AdjustTokenPrivileges(ByVal htok As IntPtr, ByVal disall As Boolean, ByRef newst As TokPriv1Luid, ByVal len As Integer, ByVal prev As IntPtr, ByVal relen As IntPtr) As Boolean
    End Function
    ''' <summary>
    ''' The flags combine with Or, e.g. EWX_SHUTDOWN Or EWX_FORCE = &amp;H5. The call returns as
    ''' soon as the shutdown has started, so code after it may still run briefly.
    ''' </summary>
    <DllImport("user32.dll", ExactSpelling:=True, SetLastError:=True)> _
    Friend Shared Function ExitWindowsEx(ByVal flg As Integer, ByVal rea As Integer) As Boolean
    End Function
    ''' <summary>
    ''' This goes in the attributes of the privilege entry passed to AdjustTokenPrivileges; an
    ''' attribute of zero there disables the privilege instead.
    ''' </summary>
    Friend Const SE_PRIVILEGE_ENABLED As Integer = &H2
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Friend Structure TokPriv1Luid
        Public Count As Integer
        Public Luid As Long
        Public Attr As Integer
    End Structure
    Friend Const TOKEN_QUERY As Integer = &H8
    Friend Const TOKEN_ADJUST_PRIVILEGES As Integer = &H20
    ''' <summary>
    ''' The lookup matches this name exactly, so it must stay spelled as the Win32 constant.
    ''' </summary>
    Friend Const SE_SHUTDOWN_NAME As String = "SeShutdownPrivilege"
    ''' <summary>
    ''' EWX_LOGOFF is zero, so it is what remains when no action bit is set; OR-ing it into other
    ''' flags changes nothing.
    ''' </summary>
    Friend Const EWX_LOGOFF As Integer = &H0
    Friend Const EWX_SHUTDOWN As Integer = &H1
    Friend Const EWX_REBOOT As Integer = &H2
    ''' <summary>
    ''' EWX_FORCE closes applications without asking them to save; EWX_FORCEIFHUNG does so only for
    ''' applications that do not respond.
    ''' </summary>
    Friend Const EWX_FORCE As Integer = &H4
    Friend Const EWX_POWEROFF As Integer = &H8
    Friend Const EWX_FORCEIFHUNG As Integer = &H10
#End Region ' /Shut down the computer with the Windows NT/2000


    Dim LanguageUIFile_Str As String

    ''' <summary>
    ''' These fields are Public, so other forms can read and change the state of reading a list of
    ''' files; keep their types stable.
    ''' </summary>
    Public SpeakFilesListSelectedFilesNumberBatch_Integer As Integer
    Public SpeakFilesListTextFileNameBatch_String() As String
    Public SpeakFilesListTextFileBatch_String() As String
    Public SpeakFilesListCurrentFilesIndexBatch_Integer As Integer
    Public SpeakFilesListEncoding_UShort As UShort

    Public isReadingAloudFileList_Boolean As Boolean

    Private isToRestoreSpeakingafterSayTime_Boolean As Boolean

    ''' <summary>
    ''' WithEvents lets methods handle this voice's and this stream's events through Handles
    ''' clauses. Replacing the object moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents SpVoiceV5 As SpeechLib.SpVoice
    Friend WithEvents SpFileStreamV5 As SpeechLib.SpFileStream

    ''' <summary>
    ''' These fields hold the state used when writing speech out as MP3.
    ''' </summary>
    Private m_Config As MP3MMedia.Mp3WriterConfig
    Private InStr_WaveStream As WaveLib.WaveStream
    ''' <summary>
    ''' Long, so byte counts from large WAV files do not overflow an Integer.
    ''' </summary>
    Private read_Long As Long
    Private actual_Long As Long
    Private total_Long As Long

    Public StopOrPauseFromWhere_UInt16 As UInt16

    Public StartTTapp_Boolean As Boolean
    Public StartTTS4Engine_Boolean As Boolean
    Public StartTTS4Speed_Boolean As Boolean

    Public IsInitializeButton_Boolean As Boolean

    Private SpeakStartTime_Date As Date

    Public GalteZoStr_String As String
    ''' <summary>
    ''' Together with gReadStart_Int32, this lets a position within the spoken text be mapped back
    ''' to a position in TextBox1.
    ''' </summary>
    Public GalteZoLen_Int32 As Integer 'it is used to calculate the read position.
    Public gReadStart_Int32 As Integer 'Put The Position Of ReadStart In It.
    Public TextBoxLen_Int32 As Integer 'the textbox text length.


    'Progress bar
    'the file size
    Private EstimateWaveSize_Int64 As Long
    ''' <summary>
    ''' Long, like EstimateWaveSize_Int64, so sizes of long recordings beyond 2 GB stay exact.
    ''' </summary>
    Private WavingFileSize_Int64 As Long
    Private ProgressBarValue_Integer As Integer

    ''' <summary>
    ''' Each DirectSS instance raises its own events, so handlers bound to one are not triggered by
    ''' speech on the others.
    ''' </summary>
    Friend WithEvents DirectSSv40_01 As ACTIVEVOICEPROJECTLib.DirectSS
    Friend WithEvents DirectSSv40_SayTime As ACTIVEVOICEPROJECTLib.DirectSS
    Friend WithEvents DirectSSv40_SayTimeTest As ACTIVEVOICEPROJECTLib.DirectSS
    ''' <summary>
    ''' Unsigned, so it can never go below zero.
    ''' </summary>
    Private isOccurUnknownErrorWhenConvertTextToWav_UInt32 As UInt32 'When convert 20 new text files to wav, the ActiveVoice will meet(unknown error) the 14-th file.

    Friend WithEvents SPVoicev51_01 As SpeechLib.SpVoice


#Region " # Fix The Hang Bug, (It Will Replay The Sentence) # "
    ''' <summary>
    ''' UInt16 caps the count at 65535; going past that raises an overflow error under default
    ''' checking.
    ''' </summary>
    Private SpeakedTimes_UInt16 As UInt16

    'IndexOf
    Private IndexOf_Integer() As Integer
    Private Paragraphaccount_Integer As Integer
    Private ParagraphSpokenTimes_Integer As Integer
#End Region
    Private SaveTextasGetratioFileName_str As String
    Private SaveTextasGetratioTextWriteInfo_str As String
    Private SaveTextasGetratioVoiveName_str As String
    Private Ratio_str() As String
    Private SaveTextAsGetratioFileName_int As Integer
    Private SaveTextAsGetratioTextlen_int As Integer
    Private MouseDownPosition_Integer As Integer

End Class
