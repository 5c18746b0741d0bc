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
    Private ParagraphIndex_Integer As Integer
    Private SpeakStreamNumber_Integer As Integer

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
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

        LoadMainControlsSet()
        If MainControlsSet.UILanguageName_String = "" Then MainControlsSet.UILanguageName_String = GetDefaultLanguageName()
        LabguageUIVariable(MainControlsSet.UILanguageName_String)
        LoadAlarmClockSet()
        LoadSystemWideHotKeys()
        SetClipboardWatch()

        SpVoiceV5 = New SpeechLib.SpVoiceClass
        DirectSSv40_01 = New ACTIVEVOICEPROJECTLib.DirectSSClass
        DirectSSv40_01.Initialized = 1
        SelectVoice.LoadTTS()
        SetLabelTTSName()
        LoadComboBoxSelectVoice()

        CInstallSet32 = New ClassInstallSet32
        CInstallSet32.AppInfo_RegWrite()
        CInstallSet32.IEToolBar_RegWrite()
        CInstallSet32.IERightClick_RegWrite()
        CInstallSet32.TxtFileRightClick_RegWrite()

        AppNotifyIcon.Text = AppLatinName_Str
        AppNotifyIcon.Visible = True
        TimerLoadMainFormSet.Enabled = True
        TimerAdsShow.Enabled = Ads_IncludeAds_Boolean
        IsMainFormLoaded_Boolean = True
        ' A text or a text file's text given on the command line is read aloud; a 35-character
        ' argument is a code (ModuleFirst) and is not read.
        If CommandLen_Integer > 0 And CommandLen_Integer <> 35 Then
            TextBox1.Text = Command_String
            TextBox1.Select(0, 0)
            ButtonSpeak_Click(ButtonSpeak, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Reads Software\GalteZo\MainControlsSet; a missing value keeps what the designer set.
    ''' </summary>
    Private Sub LoadMainControlsSet()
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
            .SpeakTimes_UInt16 = 1
            .Mp3BitRate_UInt16 = 64
            .RadioIndexOpenTextFileType_UInt16 = 1
            .RadioIndexMp3TextEncodingType_UInt16 = 1
            .UILanguageName_String = ""
        End With
        Dim RegK As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\GalteZo\MainControlsSet", False)
        If Not RegK Is Nothing Then
            With MainControlsSet
                .OpenPath_String = RegK.GetValue("OpenPath_String", .OpenPath_String)
                .SavePath_String = RegK.GetValue("SavePath_String", .SavePath_String)
                .OpenFileExt_Integer = RegK.GetValue("OpenFileExt_Integer", .OpenFileExt_Integer)
                .SaveFileExt_Integer = RegK.GetValue("SaveFileExt_Integer", .SaveFileExt_Integer)
                .FontName_String = RegK.GetValue("FontName_String", .FontName_String)
                .FontSize_Single = CSng(RegK.GetValue("FontSize_Single", .FontSize_Single))
                .Style_FontStyle = RegK.GetValue("Style_FontStyle", CInt(.Style_FontStyle))
                .gdiCharSet_Byte = RegK.GetValue("gdiCharSet_Byte", .gdiCharSet_Byte)
                .ForeColor_Color = Color.FromArgb(RegK.GetValue("ForeColor_Color", .ForeColor_Color.ToArgb))
                .TextBackColor_Color = Color.FromArgb(RegK.GetValue("TextBackColor_Color", .TextBackColor_Color.ToArgb))
                .BackColor_Color = Color.FromArgb(RegK.GetValue("BackColor_Color", .BackColor_Color.ToArgb))
                .MiddleTextColor_Color = Color.FromArgb(RegK.GetValue("MiddleTextColor_Color", .MiddleTextColor_Color.ToArgb))
                .BottomTextColor_Color = Color.FromArgb(RegK.GetValue("BottomTextColor_Color", .BottomTextColor_Color.ToArgb))
                .SpeakTimes_UInt16 = RegK.GetValue("SpeakTimes_UInt16", .SpeakTimes_UInt16)
                .Watchclipboard_Boolean = RegK.GetValue("Watchclipboard_Boolean", 0) <> 0
                .ShutDown_Boolean = RegK.GetValue("ShutDown_Boolean", 0) <> 0
                .ExitApp_Boolean = RegK.GetValue("ExitApp_Boolean", 0) <> 0
                .AutoStart_Boolean = RegK.GetValue("AutoStart_Boolean", 0) <> 0
                .UILanguageName_String = RegK.GetValue("UILanguageName_String", "")
                .RadioIndexOpenTextFileType_UInt16 = RegK.GetValue("RadioIndexOpenTextFileType_UInt16", .RadioIndexOpenTextFileType_UInt16)
                .Mp3BitRate_UInt16 = RegK.GetValue("Mp3BitRate_UInt16", .Mp3BitRate_UInt16)
                .RadioIndexMp3TextEncodingType_UInt16 = RegK.GetValue("RadioIndexMp3TextEncodingType_UInt16", .RadioIndexMp3TextEncodingType_UInt16)
                .DisableAds_Boolean = RegK.GetValue("DisableAds_Boolean", 0) <> 0
            End With
            RegK.Close()
        End If
        With MainControlsSet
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
            NumericUpDownSpeakTimes.Value = .SpeakTimes_UInt16
            MainForm_MenuStrip1_Settings_MonitorClipboard.Checked = .Watchclipboard_Boolean
            ToolStripMenuItem_Clipboard.Checked = .Watchclipboard_Boolean
            MainForm_MenuStrip1_Settings_ShutDown.Checked = .ShutDown_Boolean
            MainForm_MenuStrip1_Settings_Exit.Checked = .ExitApp_Boolean
            MainForm_MenuStrip1_Settings_AutoStart.Checked = .AutoStart_Boolean
        End With
    End Sub

    Private Sub SaveMainControlsSet()
        On Error Resume Next
        MainControlsSet.SpeakTimes_UInt16 = NumericUpDownSpeakTimes.Value
        Dim RegK As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\GalteZo\MainControlsSet")
        With MainControlsSet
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
            RegK.SetValue("BackColor_Color", Me.BackColor.ToArgb)
            RegK.SetValue("MiddleTextColor_Color", LabelDeclare.ForeColor.ToArgb)
            RegK.SetValue("BottomTextColor_Color", LabelVolume.ForeColor.ToArgb)
            RegK.SetValue("SpeakTimes_UInt16", CInt(.SpeakTimes_UInt16))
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
        TimerLoadMainFormSet.Enabled = False
        Dim RegK As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\GalteZo\MainFormSet", False)
        If RegK Is Nothing Then Exit Sub
        Form1Set.WindowState_Short = RegK.GetValue("WindowState_Short", 0)
        Form1Set.Left_Integer = RegK.GetValue("Left_Integer", Me.Left)
        Form1Set.Top_Integer = RegK.GetValue("Top_Integer", Me.Top)
        Form1Set.Width_UInteger = RegK.GetValue("Width_UInteger", Me.Width)
        Form1Set.Height_UInteger = RegK.GetValue("Height_UInteger", Me.Height)
        RegK.Close()
        If Form1Set.WindowState_Short = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Maximized
        Else
            Me.SetBounds(Form1Set.Left_Integer, Form1Set.Top_Integer, Form1Set.Width_UInteger, Form1Set.Height_UInteger)
        End If
    End Sub

    Private Sub SaveMainFormSet()
        On Error Resume Next
        Form1Set.WindowState_Short = IIf(Me.WindowState = FormWindowState.Maximized, FormWindowState.Maximized, FormWindowState.Normal)
        Form1Set.Visible_Boolean = Me.Visible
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
        RegK.SetValue("Width_UInteger", CInt(Form1Set.Width_UInteger))
        RegK.SetValue("Height_UInteger", CInt(Form1Set.Height_UInteger))
        RegK.Close()
    End Sub

    ''' <summary>
    ''' Saves the settings, takes away the tray icon and ends the program.
    ''' </summary>
    Public Sub ExitThisApp()
        On Error Resume Next
        If IsMainFormLoaded_Boolean Then
            SaveMainControlsSet()
            SaveMainFormSet()
        End If
        LeaveClipboardChain()
        AppNotifyIcon.Visible = False
        AppNotifyIcon.Dispose()
        End
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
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
        Dim LangID_Integer As Integer = GetSystemDefaultLangID() And &HFFFF
        Select Case LangID_Integer
            Case &H804, &H1004
                Return "SChinese"
            Case &H404, &HC04, &H1404
                Return "TChinese"
        End Select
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

    Private Sub UnCheckedLanguageUImenu()
        For Each Item_ToolStripItem As ToolStripItem In MainForm_MenuStrip1_LanguageUI.DropDownItems
            If TypeOf Item_ToolStripItem Is ToolStripMenuItem Then CType(Item_ToolStripItem, ToolStripMenuItem).Checked = False
        Next
    End Sub

    Private Sub MainForm_MenuStrip1_LanguageUI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_LanguageUI_Bulgarian.Click, MainForm_MenuStrip1_LanguageUI_ChineseSimplified.Click, MainForm_MenuStrip1_LanguageUI_ChineseTraditional.Click, MainForm_MenuStrip1_LanguageUI_Croatian.Click, MainForm_MenuStrip1_LanguageUI_Czech.Click, MainForm_MenuStrip1_LanguageUI_Danish.Click, MainForm_MenuStrip1_LanguageUI_Dutch.Click, MainForm_MenuStrip1_LanguageUI_English.Click, MainForm_MenuStrip1_LanguageUI_Filipino.Click, MainForm_MenuStrip1_LanguageUI_Finnish.Click, MainForm_MenuStrip1_LanguageUI_French.Click, MainForm_MenuStrip1_LanguageUI_German.Click, MainForm_MenuStrip1_LanguageUI_Greek.Click, MainForm_MenuStrip1_LanguageUI_Indonesian.Click, MainForm_MenuStrip1_LanguageUI_Italian.Click, MainForm_MenuStrip1_LanguageUI_Japanese.Click, MainForm_MenuStrip1_LanguageUI_Korean.Click, MainForm_MenuStrip1_LanguageUI_Latvian.Click, MainForm_MenuStrip1_LanguageUI_Lithuanian.Click, MainForm_MenuStrip1_LanguageUI_Norwegian.Click, MainForm_MenuStrip1_LanguageUI_Polish.Click, MainForm_MenuStrip1_LanguageUI_Portuguese.Click, MainForm_MenuStrip1_LanguageUI_Romanian.Click, MainForm_MenuStrip1_LanguageUI_Russian.Click, MainForm_MenuStrip1_LanguageUI_Slovak.Click, MainForm_MenuStrip1_LanguageUI_Slovenian.Click, MainForm_MenuStrip1_LanguageUI_Spanish.Click, MainForm_MenuStrip1_LanguageUI_Swedish.Click, MainForm_MenuStrip1_LanguageUI_Ukrainian.Click
        ' The menu item's name ends with the language's name, as LabguageUIVariable spells it.
        Dim LanguageName_String As String = CType(sender, ToolStripMenuItem).Name.Substring("MainForm_MenuStrip1_LanguageUI_".Length)
        If LanguageName_String = "ChineseSimplified" Then LanguageName_String = "SChinese"
        If LanguageName_String = "ChineseTraditional" Then LanguageName_String = "TChinese"
        LabguageUIVariable(LanguageName_String)
    End Sub

    ''' <summary>
    ''' Puts the texts of the loaded language file on the main window's controls and menus.
    ''' </summary>
    Private Sub Language()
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
        ButtonStopalarmClock.Text = z(Stop_telling_time_Integer)
        LabelVolume.Text = z(Change_Volume_Integer)
        ToolTip1.SetToolTip(NumericUpDownVolume, z(Change_Volume_Integer))
        LabelRate.Text = z(Speed_Integer)
        ToolTip1.SetToolTip(NumericUpDownRate, z(Change_the_speed_of_reading_aloud_Integer))
        LabelTimes.Text = z(Repeat_Integer)
        ToolTip1.SetToolTip(NumericUpDownSpeakTimes, z(Change_repeat_times_Integer))
        LinkLabelNewVersion.Text = z(Download_Integer) & " " & z(new_version_Integer)
        AppNotifyIcon.Text = AppLatinName_Str & vbCrLf & z(Click_to_show_the_main_window_Integer)
        ToolTip1.SetToolTip(TextBox1, z(Paste_text_here_and_ready_to_read_aloud_Integer))

        MainForm_MenuStrip1_File.Text = z(File_Integer)
        MainForm_MenuStrip1_File_Open.Text = z(Open_Integer)
        MainForm_MenuStrip1_File_Convert.Text = z(Convert_text_to_MP3_or_WAV_file_Integer)
        MainForm_MenuStrip1_File_ConvertSelectedText.Text = z(Convert_selection_to_MP3_or_WAV_file_Integer)
        MainForm_MenuStrip1_File_Open_ConvertParagraphCircularly.Text = z(Convert_each_paragraph_Repeat_times_Integer)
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
        SetLabelTTSName()
    End Sub

    ''' <summary>
    ''' Takes the voice chosen in the popup as the main window's voice: the label, the voice
    ''' objects, the volume and the rate follow it.
    ''' </summary>
    Public Sub SetLabelTTSName()
        On Error Resume Next
        If ChangeVoice_TTS_Set.name_String = "" Then Exit Sub
        Form1_TTS_Set = ChangeVoice_TTS_Set
        LabelVoiceName.Text = z(The_current_voice_Integer) & ": " & Form1_TTS_Set.name_String & " (TTS" & Trim(CStr(Form1_TTS_Set.ver_UInt16)).Insert(1, ".") & ")"
        ChangeVolRateFrom_Uint32 = 1
        Select Case Form1_TTS_Set.ver_UInt16
            Case 40
                DirectSSv40_01.Select(Form1_TTS_Set.id_UInt16)
                NumericUpDownRate.Minimum = DirectSSv40_01.MinSpeed
                NumericUpDownRate.Maximum = DirectSSv40_01.MaxSpeed
                NumericUpDownVolume.Minimum = DirectSSv40_01.MinVolumeLeft
                NumericUpDownVolume.Maximum = DirectSSv40_01.MaxVolumeLeft
            Case 51
                SpVoiceV5.Voice = SpVoiceV5.GetVoices.Item(Form1_TTS_Set.id_UInt16)
                NumericUpDownRate.Minimum = 0
                NumericUpDownRate.Maximum = 100
                NumericUpDownVolume.Minimum = 0
                NumericUpDownVolume.Maximum = 100
        End Select
        NumericUpDownRate.Value = Form1_TTS_Set.rate_Integer
        NumericUpDownVolume.Value = Form1_TTS_Set.volume_Integer
        ChangeVolRateFrom_Uint32 = 0
        SetVolumeRate()
    End Sub

    ''' <summary>
    ''' Gives the current voice the volume and rate of the two controls; 5.1 rates run from -10
    ''' to 10, stored as (rate + 10) * 5.
    ''' </summary>
    Private Sub SetVolumeRate()
        On Error Resume Next
        Form1_TTS_Set.volume_Integer = NumericUpDownVolume.Value
        Form1_TTS_Set.rate_Integer = NumericUpDownRate.Value
        Select Case Form1_TTS_Set.ver_UInt16
            Case 40
                DirectSSv40_01.Speed = Form1_TTS_Set.rate_Integer
                DirectSSv40_01.VolumeLeft = Form1_TTS_Set.volume_Integer
                DirectSSv40_01.VolumeRight = Form1_TTS_Set.volume_Integer
            Case 51
                SpVoiceV5.Rate = Form1_TTS_Set.rate_Integer \ 5 - 10
                SpVoiceV5.Volume = Form1_TTS_Set.volume_Integer
        End Select
        ChangeVoice_TTS_Set.volume_Integer = Form1_TTS_Set.volume_Integer
        ChangeVoice_TTS_Set.rate_Integer = Form1_TTS_Set.rate_Integer
        SelectVoice.SaveTTSset()
    End Sub

    Private Sub NumericUpDownVolumeRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownVolume.ValueChanged, NumericUpDownRate.ValueChanged
        If ChangeVolRateFrom_Uint32 = 0 And IsMainFormLoaded_Boolean Then SetVolumeRate()
    End Sub

    Public Sub MainForm_MenuStrip1_SelectVoice_SelectVoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_SelectVoice_SelectVoice.Click, ButtonSelectVoice.Click
        SelectVoice.ShowDialog()
    End Sub

    Public Sub MainForm_MenuStrip1_SelectVoice_DownLoadTTS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_SelectVoice_DownLoadTTS.Click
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
            If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal
            Me.Activate()
        End If
    End Sub


    ''' <summary>
    ''' Speak, then Pause, then Resume: StopOrPauseFromWhere_UInt16 is 0 when idle, 1 while
    ''' reading and 2 while paused.
    ''' </summary>
    Public Sub ButtonSpeak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeak.Click, MainForm_MenuStrip1_Speak_Speak.Click, ToolStripMenuItem_Speak.Click
        Select Case StopOrPauseFromWhere_UInt16
            Case 1
                If Form1_TTS_Set.ver_UInt16 = 40 Then DirectSSv40_01.AudioPause() Else SpVoiceV5.Pause()
                StopOrPauseFromWhere_UInt16 = 2
                SetButtonSpeakText(z(Resume_Integer), z(Resume_reading_aloud_Integer))
            Case 2
                If Form1_TTS_Set.ver_UInt16 = 40 Then DirectSSv40_01.AudioResume() Else SpVoiceV5.Resume()
                StopOrPauseFromWhere_UInt16 = 1
                SetButtonSpeakText(z(Pause_Integer), z(Pause_reading_Integer))
            Case Else
                Paragraphaccount_Integer = 0
                StartReading()
        End Select
    End Sub

    Private Sub MainForm_MenuStrip1_Speak_SpeakParagraphCircularly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Speak_SpeakParagraphCircularly.Click, ToolStripMenuItem_SpeakParagraphCircularly.Click
        If StopOrPauseFromWhere_UInt16 <> 0 Then ButtonStop_Click(ButtonStop, New EventArgs)
        Paragraphaccount_Integer = 1
        StartReading()
    End Sub

    ''' <summary>
    ''' Takes the selection, or the text from the cursor (from the start when the cursor is at the
    ''' end), and reads it; in paragraph mode the text is cut at its line breaks first.
    ''' </summary>
    Private Sub StartReading()
        gReadStart_Int32 = TextBox1.SelectionStart
        If TextBox1.SelectionLength > 0 Then
            GalteZoStr_String = TextBox1.SelectedText
        Else
            If gReadStart_Int32 >= TextBox1.TextLength Then gReadStart_Int32 = 0
            GalteZoStr_String = TextBox1.Text.Substring(gReadStart_Int32)
        End If
        GalteZoLen_Int32 = GalteZoStr_String.Length
        If Trim(GalteZoStr_String) = "" Then
            Paragraphaccount_Integer = 0
            Exit Sub
        End If
        If Paragraphaccount_Integer > 0 Then
            Dim Paragraph_List As New List(Of Integer)
            Dim Start_Integer As Integer = 0
            Dim Break_Integer As Integer
            Do While Start_Integer < GalteZoLen_Int32
                Break_Integer = GalteZoStr_String.IndexOf(vbLf, Start_Integer)
                If Break_Integer < 0 Then Break_Integer = GalteZoLen_Int32
                If Trim(GalteZoStr_String.Substring(Start_Integer, Break_Integer - Start_Integer).Replace(vbCr, "")) <> "" Then Paragraph_List.Add(Start_Integer)
                Start_Integer = Break_Integer + 1
            Loop
            IndexOf_Integer = Paragraph_List.ToArray
            Paragraphaccount_Integer = IndexOf_Integer.Length
            ParagraphIndex_Integer = 0
        End If
        SpeakedTimes_UInt16 = 0
        ParagraphSpokenTimes_Integer = 0
        SpeakStartTime_Date = Now
        LabelElapsedTime.Text = GetTimeStr(0)
        SpeakNext()
    End Sub

    ''' <summary>
    ''' The text of the current paragraph, or the whole text outside paragraph mode.
    ''' </summary>
    Private Function GetSpeakText() As String
        If Paragraphaccount_Integer = 0 Then Return GalteZoStr_String
        Dim End_Integer As Integer = GalteZoStr_String.IndexOf(vbLf, IndexOf_Integer(ParagraphIndex_Integer))
        If End_Integer < 0 Then End_Integer = GalteZoLen_Int32
        Return GalteZoStr_String.Substring(IndexOf_Integer(ParagraphIndex_Integer), End_Integer - IndexOf_Integer(ParagraphIndex_Integer))
    End Function

    Private Sub SpeakNext()
        StopOrPauseFromWhere_UInt16 = 1
        SetButtonSpeakText(z(Pause_Integer), z(Pause_reading_Integer))
        If Form1_TTS_Set.ver_UInt16 = 40 Then
            DirectSSv40_01.Speak(GetSpeakText())
        Else
            SpeakStreamNumber_Integer = SpVoiceV5.Speak(GetSpeakText(), SpeechLib.SpeechVoiceSpeakFlags.SVSFlagsAsync Or SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        End If
    End Sub

    Private Sub SpVoiceV5_EndStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object) Handles SpVoiceV5.EndStream
        If StreamNumber = SpeakStreamNumber_Integer Then SpeakEnded()
    End Sub

    Private Sub DirectSSv40_01_AudioStop(ByVal hi As Integer, ByVal lo As Integer) Handles DirectSSv40_01.AudioStop
        SpeakEnded()
    End Sub

    ''' <summary>
    ''' One reading has ended: the next paragraph or repeat follows, else the reading is over.
    ''' </summary>
    Private Sub SpeakEnded()
        If StopOrPauseFromWhere_UInt16 = 0 Then Exit Sub
        If Paragraphaccount_Integer > 0 Then
            ParagraphSpokenTimes_Integer = ParagraphSpokenTimes_Integer + 1
            If ParagraphSpokenTimes_Integer >= NumericUpDownSpeakTimes.Value Then
                ParagraphSpokenTimes_Integer = 0
                ParagraphIndex_Integer = ParagraphIndex_Integer + 1
            End If
            If ParagraphIndex_Integer < Paragraphaccount_Integer Then
                SpeakNext()
                Exit Sub
            End If
        Else
            SpeakedTimes_UInt16 = SpeakedTimes_UInt16 + 1
            If SpeakedTimes_UInt16 < NumericUpDownSpeakTimes.Value Then
                SpeakNext()
                Exit Sub
            End If
        End If
        ResetSpeakState()
        If isReadingAloudFileList_Boolean Then
            SpeakFilesListNext()
            Exit Sub
        End If
        AfterReadingOrConversion()
    End Sub

    ''' <summary>
    ''' Exits the program or starts the shut down countdown, as the Settings menu says.
    ''' </summary>
    Public Sub AfterReadingOrConversion()
        If MainForm_MenuStrip1_Settings_Exit.Checked Then
            ExitThisApp()
        ElseIf MainForm_MenuStrip1_Settings_ShutDown.Checked Then
            FormShutDown.Show()
        End If
    End Sub

    Private Sub ResetSpeakState()
        StopOrPauseFromWhere_UInt16 = 0
        Paragraphaccount_Integer = 0
        SetButtonSpeakText(z(Read_aloud_Integer), z(Read_aloud_the_text_from_the_cursor_or_you_have_se_Integer))
    End Sub

    Private Sub SetButtonSpeakText(ByVal Text_String As String, ByVal Tip_String As String)
        ButtonSpeak.Text = "(&R)" & Text_String
        ToolTip1.SetToolTip(ButtonSpeak, Tip_String)
        MainForm_MenuStrip1_Speak_Speak.Text = Text_String
        ToolStripMenuItem_Speak.Text = Text_String
    End Sub

    Public Sub ButtonStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStop.Click, MainForm_MenuStrip1_Speak_Stop.Click, ToolStripMenuItem_Stop.Click
        On Error Resume Next
        isReadingAloudFileList_Boolean = False
        Dim WasReading_Boolean As Boolean = StopOrPauseFromWhere_UInt16 <> 0
        ResetSpeakState()
        If Not WasReading_Boolean Then Exit Sub
        If Form1_TTS_Set.ver_UInt16 = 40 Then
            DirectSSv40_01.AudioReset()
        Else
            SpeakStreamNumber_Integer = SpVoiceV5.Speak("", SpeechLib.SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        End If
    End Sub

    ''' <summary>
    ''' Asks Windows to power off: the shut down privilege first, then ExitWindowsEx.
    ''' </summary>
    Public Sub Shut_Down()
        Dim tp As TokPriv1Luid
        Dim hproc As IntPtr = GetCurrentProcess()
        Dim htok As IntPtr = IntPtr.Zero
        OpenProcessToken(hproc, TOKEN_ADJUST_PRIVILEGES Or TOKEN_QUERY, htok)
        tp.Count = 1
        tp.Luid = 0
        tp.Attr = SE_PRIVILEGE_ENABLED
        LookupPrivilegeValue(Nothing, SE_SHUTDOWN_NAME, tp.Luid)
        AdjustTokenPrivileges(htok, False, tp, 0, IntPtr.Zero, IntPtr.Zero)
        ExitWindowsEx(EWX_SHUTDOWN Or EWX_POWEROFF Or EWX_FORCE, 0)
    End Sub

    ''' <summary>
    ''' Codes of WM_MyMsg sent by another copy (ModuleFirst) or by the browser and Explorer entries.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If HandleSystemMessage(m) Then Exit Sub
        If m.Msg = WM_MyMsg Then
            Select Case m.WParam.ToInt32
                Case 99
                    Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run").DeleteValue(AppLatinName_Str, False)
                Case 100
                    If StopOrPauseFromWhere_UInt16 = 0 Then ButtonSpeak_Click(ButtonSpeak, New EventArgs)
                Case 101
                    MainForm_MenuStrip1_SelectVoice_SelectVoice_Click(MainForm_MenuStrip1_SelectVoice_SelectVoice, New EventArgs)
                Case 102
                    If StopOrPauseFromWhere_UInt16 <> 0 Then ButtonSpeak_Click(ButtonSpeak, New EventArgs)
                Case 103
                    ButtonStop_Click(ButtonStop, New EventArgs)
                Case 109
                    TextBox1.Select(0, 0)
            End Select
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
        Open_OpenFileDialog.FilterIndex = IIf(MainControlsSet.RadioIndexOpenTextFileType_UInt16 < 1, 1, MainControlsSet.RadioIndexOpenTextFileType_UInt16)
        Open_OpenFileDialog.InitialDirectory = MainControlsSet.OpenPath_String
        If Open_OpenFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        If Open_OpenFileDialog.FilterIndex <= 4 Then MainControlsSet.RadioIndexOpenTextFileType_UInt16 = Open_OpenFileDialog.FilterIndex
        MainControlsSet.OpenPath_String = Path.GetDirectoryName(Open_OpenFileDialog.FileName)
        TextBox1.Text = ReadTextFile(Open_OpenFileDialog.FileName, MainControlsSet.RadioIndexOpenTextFileType_UInt16)
        TextBox1.Select(0, 0)
        Exit Sub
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
        Dim Text_StreamReader As New StreamReader(FileName_String, Text_Encoding, True)
        ReadTextFile = Text_StreamReader.ReadToEnd
        Text_StreamReader.Close()
    End Function

    Private Sub MainForm_MenuStrip1_File_SaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_File_SaveAs.Click
        On Error GoTo L0
        SaveFileDialog1.Filter = z(Text_documents_Integer) & " (UTF-8)|*.txt|*.*|*.*"
        SaveFileDialog1.InitialDirectory = MainControlsSet.SavePath_String
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        System.IO.File.WriteAllText(SaveFileDialog1.FileName, TextBox1.Text, System.Text.Encoding.UTF8)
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
        TextBox1.SelectedText = ""
    End Sub

    Private Sub SelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_File_SelectAll.Click, ToolStripMenuItem_SelectAll.Click
        TextBox1.SelectAll()
    End Sub

    Private Sub TextBox1Font_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Settings_TextBox1Font.Click, ToolStripMenuItem_TextBox1Font.Click
        FontDialog1.ShowColor = True
        FontDialog1.Font = TextBox1.Font
        FontDialog1.Color = TextBox1.ForeColor
        If FontDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        TextBox1.Font = FontDialog1.Font
        TextBox1.ForeColor = FontDialog1.Color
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
        MainForm_MenuStrip1_Settings_AutoStart.Checked = Not MainForm_MenuStrip1_Settings_AutoStart.Checked
        MainControlsSet.AutoStart_Boolean = MainForm_MenuStrip1_Settings_AutoStart.Checked
        Dim Run_RegistryKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        If MainControlsSet.AutoStart_Boolean Then
            Run_RegistryKey.SetValue(AppLatinName_Str, """" & Application.ExecutablePath & """")
        Else
            Run_RegistryKey.DeleteValue(AppLatinName_Str, False)
        End If
        Run_RegistryKey.Close()
    End Sub

    Private Sub MainForm_MenuStrip1_Settings_ExitShutDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainForm_MenuStrip1_Settings_Exit.Click, MainForm_MenuStrip1_Settings_ShutDown.Click
        Dim Item_ToolStripMenuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Item_ToolStripMenuItem.Checked = Not Item_ToolStripMenuItem.Checked
        MainControlsSet.ExitApp_Boolean = MainForm_MenuStrip1_Settings_Exit.Checked
        MainControlsSet.ShutDown_Boolean = MainForm_MenuStrip1_Settings_ShutDown.Checked
    End Sub

    Private Sub TimerTextBoxLength_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerTextBoxLength.Tick
        TextBoxLen_Int32 = TextBox1.TextLength
        LabelTextBoxLength.Text = z(Text_Length_Integer) & ":" & TextBoxLen_Int32
        If StopOrPauseFromWhere_UInt16 = 1 Then LabelElapsedTime.Text = GetTimeStr(DateDiff(DateInterval.Second, SpeakStartTime_Date, Now))
    End Sub

    ''' <summary>
    ''' A right click on the tray icon opens the tray menu at the pointer.
    ''' </summary>
    Private Sub AppNotifyIcon_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AppNotifyIcon.MouseUp
        If e.Button <> MouseButtons.Right Then Exit Sub
        FormTrayMenu.Close()
        FormTrayMenu.Show()
    End Sub

    ''' <summary>
    ''' Loads the version page once; a newer version named there shows the download link.
    ''' </summary>
    Private Sub TimerCheckUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCheckUpdate.Tick
        On Error Resume Next
        TimerCheckUpdate.Enabled = False
        WebBrowserUpdate.Navigate(CheckUpdateURL_Str)
    End Sub

    Private Sub WebBrowserUpdate_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowserUpdate.DocumentCompleted
        On Error Resume Next
        LinkLabelNewVersion.Visible = IsNewerVersion(WebBrowserUpdate.Document.Body.InnerText)
    End Sub

    ''' <summary>
    ''' True when the page text names a version (eight digits, year month day) newer than this
    ''' program's AppVersion_String.
    ''' </summary>
    Friend Function IsNewerVersion(ByVal PageText_String As String) As Boolean
        Dim Version_Match As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(PageText_String & "", "\d{8}")
        If Not Version_Match.Success Then Return False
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
        If isPauseAds_Boolean Or Not Ads_IncludeAds_Boolean Or MainControlsSet.DisableAds_Boolean Then
            WebBrowserAds.Visible = False
            Exit Sub
        End If
        If WebBrowserAdsCheck.Url Is Nothing Then WebBrowserAdsCheck.Navigate(Ads_WebBrowseradsCheckUrl_Str)
        WebBrowserAds.Visible = Not WebBrowserAds.Url Is Nothing
    End Sub

    ''' <summary>
    ''' The ad set page names the ad page, relative to Ads_URLHeader_Str.
    ''' </summary>
    Private Sub WebBrowserAdsCheck_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowserAdsCheck.DocumentCompleted
        On Error Resume Next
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
        For i As Integer = 0 To LanguageNameIDCount_Int16
            ComboBoxSelectVoice.Items.Add(AllWindowsLanguageNameID_Str(i, 0))
        Next
        ComboBoxSelectVoice.Items.Add(Add_Voice_Str)
        ComboBoxSelectVoice.Items.Add(LanguageUnKnowName_Str)
        ComboBoxSelectVoice.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' All languages opens the voice popup, add a voice the download page; a language (or the
    ''' unknown one) makes its first SAPI 5.1 voice the current voice.
    ''' </summary>
    Private Sub ComboBoxSelectVoice_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxSelectVoice.SelectionChangeCommitted
        On Error Resume Next
        Dim Item_String As String = ComboBoxSelectVoice.Text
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
        For i As Integer = 0 To LanguageNameIDCount_Int16
            If AllWindowsLanguageNameID_Str(i, 0) = Item_String Then LanguageID_String = AllWindowsLanguageNameID_Str(i, 1)
        Next
        Dim Index_Integer As Integer = 0
        For Each Token As SpeechLib.ISpeechObjectToken In SpVoiceV5.GetVoices()
            If GetVoiceLanguageID(Token) = LanguageID_String Then
                ChangeVoice_TTS_Set.ver_UInt16 = 51
                ChangeVoice_TTS_Set.id_UInt16 = Index_Integer
                ChangeVoice_TTS_Set.name_String = Token.GetDescription()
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
        Dim Code_String As String = Token.Id.Substring(Token.Id.LastIndexOf("/") + 1).Split("+"c)(0)
        Return Hex(New System.Globalization.CultureInfo(Code_String).LCID And &H3FF).PadLeft(2, "0"c)
L0:
        Return ""
    End Function

End Class
