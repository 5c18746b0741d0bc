''' <summary>
''' All members of a Module are Shared and reachable without qualification from anywhere in the
''' namespace. Every field initializer below runs together the first time any member is touched, so
''' reading even Language_ID also loads the images further down.
''' </summary>
Module ModuleLanguage
    ''' <summary>
    ''' Nothing in this module reads this value; the strings below stay English whatever ID is set
    ''' here. UShort keeps it within 0..65535.
    ''' </summary>
    Public Language_ID As UShort = 1033         '1033是英文.改变相应的值为中文则应用程序显示为中文..如1028,2052之类为中文("简体中文\繁体中文\港澳中文")

    'declare,主程序声明中的字数
    Public LimitedMaxLength_Integer As Integer = 989
    ''' <summary>
    ''' Both limits are Public fields rather than Const, so any code can reassign them at run time
    ''' and later readers see the new value. This one is 11 more than LimitedMaxLength_Integer (1000
    ''' against 989).
    ''' </summary>
    Public LimitedCompareLength_Integer As Integer = 1000

    ''' <summary>
    ''' The app name and the shown name hold the same value but are separate fields, so a rename has
    ''' to update both.
    ''' </summary>
    Public MyApp_AppName_String As String = "GalteZo"
    Public AppShowName_String As String = "GalteZo"
    ''' <summary>
    ''' The MyApps structure in ModuleFirst has members of the same names (AppEmail_String,
    ''' AppSiteUrl_String, AppURL_String), but assigning this module field does not change MyApp,
    ''' and changing MyApp does not change this field.
    ''' </summary>
    Public MyApp_AppEmail_String As String = "support@galtezo.example"
    ''' <summary>
    ''' Holds the same value as MyApp_AppURL_String on the next line and GetTrialVersionURL_String
    ''' below. All three are separate fields, so editing one leaves the other two as they were.
    ''' </summary>
    Public MyApp_AppSiteUrl_String As String = "http://www.galtezo.example"
    Public MyApp_AppURL_String As String = "http://www.galtezo.example"
    ''' <summary>
    ''' Unlike the trial field that follows, this value points at a page below the site root rather
    ''' than at the root itself.
    ''' </summary>
    Public GetFullVersionURL_String As String = "http://www.galtezo.example/downloadfull/onlyforconsumer.htm"
    Public GetTrialVersionURL_String As String = "http://www.galtezo.example"

    ''Change
    ''TTS51
    Public Application_Default_TTS51VoiceLabelText_Str As String = "Microsoft Anna - English (United States) (TTS5.1)"
    ''TTS40
    Public Application_Default_TTS40VoiceLabelText_Str As String = "Mary (TTS4.0)"

    'Assembly
    Private Const Assembly_Copyright_Str As String = "MelleRix"

    'For Ads

    'For class_install setup

    'For AboutForm
    Public AboutForm_Title_Str As String = "About GalteZo"
    ''' <summary>
    ''' Same text as the app name fields at the top of the module, kept as its own value, so a
    ''' rename has to change it as well.
    ''' </summary>
    Public AboutForm_LabelAppNameText_Str As String = "GalteZo"
    Public AboutForm_LabelVersionText_Str As String = "Version:"
    ''' <summary>
    ''' Same wording as the first line of MainForm_PictureBoxOSTip_Str. The two are separate values.
    ''' </summary>
    Public AboutForm_LabelOSText_Str As String = "Designed for(include 32-bit and 64-bit):"
    ''' <summary>
    ''' The trailing space is part of the value, as it is in the website label two lines down.
    ''' </summary>
    Public AboutForm_LabelAppEmailText_Str As String = "Email: "
    Public AboutForm_TextBoxAppEmailTip_Str As String = "Double click here to send an email to author"
    Public AboutForm_LabelAppSiteText_Str As String = "WebSite: "
    Public AboutForm_TextBoxAppSiteTip_Str As String = "Double click here to access website of this application"
    ''' <summary>
    ''' The leading space is part of the value, so this text reads as a suffix placed after another
    ''' word rather than as a caption of its own.
    ''' </summary>
    Public AboutForm_LabelAppCompanyText_Str As String = " Technologies"
    ''' <summary>
    ''' A plain caption with no ampersand, so it defines no access key.
    ''' </summary>
    Public AboutForm_LabelAuthorText_Str As String = "Author: MelleRix  All right reserved"
    ''' <summary>
    ''' In a Windows Forms caption, &amp; makes the next letter the access key, so "(&amp;C)Close"
    ''' answers to Alt+C and shows C underlined. A literal ampersand needs &amp;&amp;.
    ''' </summary>
    Public AboutForm_ButtonCloseText_Str As String = "(&C)Close"
    ''' <summary>
    ''' Every form's close tip uses this same wording, but each is held in its own field.
    ''' </summary>
    Public AboutForm_ButtonCloseTip_Str As String = "Close this window"
    ''' <summary>
    ''' The X and Y offsets are Short, so they hold -32768..32767. They go with the caption above,
    ''' so a caption change may need new values here.
    ''' </summary>
    Public AboutForm_ButtonCloseHotKeyUnderline_PaintX As Short = 20
    Public AboutForm_ButtonCloseHotKeyUnderline_PaintY As Short = 24


    'For Batch_Text2Sound_Form
    Public BatchText2Sound_Title_Str As String = "Batch Convert Text Files to Sound Files"
    ''' <summary>
    ''' Same wording as SpeakFileList_FileListBox1Tip_Str. Editing one does not update the other.
    ''' </summary>
    Public BatchText2Sound_FileListBox1Tip_Str As String = "Press Ctrl key and use mouse to select files one by one"
    ''' <summary>
    ''' The folder button takes &amp;S. The letters on this form (S, M, W, P, C, A) are all
    ''' different, so no two controls answer to the same Alt key.
    ''' </summary>
    Public BatchText2Sound_ButtonSelectFolderText_Str As String = "(&S)Select"
    Public BatchText2Sound_ButtonSelectFolderTip_Str As String = "Select output folder"
    ''' <summary>
    ''' This X and Y pair goes with the caption just above it, like the pairs that follow each
    ''' caption in the rest of the module.
    ''' </summary>
    Public BatchText2Sound_ButtonSelectFolder_PaintX As Short = 23
    Public BatchText2Sound_ButtonSelectFolder_PaintY As Short = 23
    ''' <summary>
    ''' "(&amp;M)Convert to mp3" and "(&amp;W)Convert to wav" both have 18 characters, and both get
    ''' the same offsets, 32 and 23.
    ''' </summary>
    Public BatchText2Sound_ButtonToMP3Text_Str As String = "(&M)Convert to mp3"
    Public BatchText2Sound_ButtonToMP3Tip_Str As String = "Batch convert text files which you selected to mp3 files"
    Public BatchText2Sound_ButtonToMP3_PaintX As Short = 32
    Public BatchText2Sound_ButtonToMP3_PaintY As Short = 23
    ''' <summary>
    ''' Change this caption's length and its offsets may need new values, even though they are
    ''' currently the same as the mp3 button's.
    ''' </summary>
    Public BatchText2Sound_ButtonToWAVText_Str As String = "(&W)Convert to wav"
    Public BatchText2Sound_ButtonToWAVTip_Str As String = "Batch convert text files which you selected to wav files"
    Public BatchText2Sound_ButtonToWAV_PaintX As Short = 32
    Public BatchText2Sound_ButtonToWAV_PaintY As Short = 23
    ''' <summary>
    ''' The tip has two spaces between its words. Both spaces are part of the value, as they are in
    ''' MainForm_ButtonConvert_StopConversionTip_Str.
    ''' </summary>
    Public BatchText2Sound_ButtonStopConvertText_Str As String = "(&P)Stop"
    Public BatchText2Sound_ButtonStopConvertTip_Str As String = "Stop  Conversion"
    Public BatchText2Sound_ButtonStopConvert_PaintX As Short = 17
    Public BatchText2Sound_ButtonStopConvert_PaintY As Short = 23
    Public BatchText2Sound_ButtonCloseText_Str As String = "(&C)Close"
    Public BatchText2Sound_ButtonCloseTip_Str As String = "Close this window"
    ''' <summary>
    ''' "(&amp;C)Close" gets X 18 on this form but 17, 19, 23, 36 or 46 on other forms. The offset
    ''' depends on the form, not only on the caption.
    ''' </summary>
    Public BatchText2Sound_ButtonClose_PaintX As Short = 18
    Public BatchText2Sound_ButtonClose_PaintY As Short = 23
    Public BatchText2Sound_FrameInputFolderText_Str As String = "Please select text files to convert"
    Public BatchText2Sound_FrameOutFolderText_Str As String = "Please select output folder"
    Public BatchText2Sound_LabelSelectTextFileText_Str As String = "Source Text files:"
    ''' <summary>
    ''' Same text as SpeakFileList_LabelOpenFileEncodingTypeText_Str, held as a separate field.
    ''' </summary>
    Public BatchText2Sound_LabelSelectTextEncodingTypeText_Str As String = "Text Encoding Type:"
    Public BatchText2Sound_LabelFailedFilesText_Str As String = "Failed files:"
    ''' <summary>
    ''' These labels end in a colon, while the main window's "Vol" and "Rate" labels do not, so the
    ''' two forms show different text.
    ''' </summary>
    Public BatchText2Sound_LabelVolumeText_Str As String = "Vol:"
    Public BatchText2Sound_LabelRateText_Str As String = "Rate:"
    ''' <summary>
    ''' Check boxes on this and the other forms use Y 17, while buttons use 21 to 33.
    ''' </summary>
    Public BatchText2Sound_CheckBoxAllTextFileText_Str As String = "(&A)Select All Text Files"
    Public BatchText2Sound_CheckBoxAllTextFileTip_Str As String = "Select All Text Files Above"
    Public BatchText2Sound_CheckBoxAllTextFile_PaintX As Short = 23
    ''' <summary>
    ''' Y 17 matches the check boxes on the file list and slide forms.
    ''' </summary>
    Public BatchText2Sound_CheckBoxAllTextFile_PaintY As Short = 17

    ''' <summary>
    ''' The trailing spaces are part of the value; trimming them changes the text that is shown.
    ''' SpeakFileList_Msg_PrepareToConvert_01_Str holds the same wording as a separate field.
    ''' </summary>
    Public BatchText2Sound_Msg_PrepareToConvert_01_Str As String = "Please select at least one text file.                                                               "
    Public BatchText2Sound_Msg_PrepareToConvert_02_Str As String = "Please select available output folder.                                                              "
    Public BatchText2Sound_Msg_PrepareToConvert_03_Str As String = "Trial version only can convert limited length of text in each file.                                    "
    ''' <summary>
    ''' _01 and _02 hold identical text, but editing one does not update the other.
    ''' </summary>
    Public BatchText2Sound_Msg_ttsConvertToWavFilesEnd_01_Str As String = "Conversion is complete                                  "
    Public BatchText2Sound_Msg_ttsConvertToWavFilesEnd_02_Str As String = "Conversion is complete                                  "
    ''' <summary>
    ''' _02 starts with the same sentence as _01 and adds advice.
    ''' MainForm_Msg_ButtonStopConvert_Click_01_Str and _02 hold the same wording without the
    ''' padding.
    ''' </summary>
    Public BatchText2Sound_Msg_ButtonStopConvert_Click_01_Str As String = "Can't create TTS4 sound file!                                                                  "
    Public BatchText2Sound_Msg_ButtonStopConvert_Click_02_Str As String = "Can't create TTS4 sound file! Please change soure text file name to another name and try again."
    ''' <summary>
    ''' Padded with trailing spaces like the other batch messages. The spaces are part of the value.
    ''' </summary>
    Public BatchText2Sound_Msg_ButtonStopConvert_Click_03_Str As String = "Unknown error in TextToWavFilesTool32.exe when converting.                                     "
    ''' <summary>
    ''' Same sentence as MainForm_Msg_ButtonStopConvert_Click_04_Str, apart from this field's
    ''' trailing padding.
    ''' </summary>
    Public BatchText2Sound_Msg_ButtonStopConvert_Click_04_Str As String = "You Stop the conversion process.                                                               "

    'For BatchText2sound_form
    Public BatchText2Sound_LabelDeclareText_Str As String = "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "GalteZo" & vbCrLf & "Take care of" & vbCrLf & "your neck" & vbCrLf & "and eyes" & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "Text to mp3" & vbCrLf & "Listen to stories" & vbCrLf & "anywhere"
    ''' <summary>
    ''' 17 lines in all: 7 blank, 4 of reminder, 3 blank, 3 of slogan.
    ''' </summary>
    Public BatchText2Sound_LabelDeclare600Text_Str As String = "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "GalteZo" & vbCrLf & "Take care of" & vbCrLf & "your neck" & vbCrLf & "and eyes" & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "  " & vbCrLf & "Text to mp3" & vbCrLf & "Listen to stories" & vbCrLf & "anywhere"

    ''' <summary>
    ''' The four tips follow RadioButton1 to RadioButton4. They use the .NET encoding names, where
    ''' "Unicode" means UTF-16 little-endian and "Unicode big endian" means UTF-16 big-endian.
    ''' </summary>
    Public BatchText2Sound_RadioButton1Tip_Str As String = "Read source files as Default"
    ''' <summary>
    ''' In .NET, Encoding.Default is the system ANSI code page. FirstMain uses the same encoding
    ''' when it reads a file named on the command line.
    ''' </summary>
    Public BatchText2Sound_RadioButton2Tip_Str As String = "Read source files as Unicode"
    Public BatchText2Sound_RadioButton3Tip_Str As String = "Read source files as Unicode big endian"
    Public BatchText2Sound_RadioButton4Tip_Str As String = "Read source files as UTF8"

    'For Frm_OpenFileList Form
    Public SpeakFileList_Title_Str As String = "Speak File List"
    ''' <summary>
    ''' The folder list uses a double click, not a single click, to pick a folder, as this tip says.
    ''' </summary>
    Public SpeakFileList_DirListBox1Tip_Str As String = "Double click to select folder"
    Public SpeakFileList_FileListBox1Tip_Str As String = "Press Ctrl key and use mouse to select files one by one"
    ''' <summary>
    ''' The caption is the same as MainForm_ButtonSpeak_GalteZo_Str, but the offsets differ: 45 and
    ''' 22 here, 53 and 23 on the main window.
    ''' </summary>
    Public SpeakFileList_ButtonGalteZo_Str As String = "(&R)Speak"
    Public SpeakFileList_ButtonSpeakTip_Str As String = "Speak file list"
    Public SpeakFileList_ButtonSpeak_PaintX As Short = 45
    ''' <summary>
    ''' Y is 22 here, while most single-line buttons use 23. Each button's offsets are set one by
    ''' one.
    ''' </summary>
    Public SpeakFileList_ButtonSpeak_PaintY As Short = 22
    Public SpeakFileList_ButtonCloseText_Str As String = "(&C)Close"
    Public SpeakFileList_ButtonCloseTip_Str As String = "Close this window"
    Public SpeakFileList_ButtonClose_PaintX As Short = 46
    ''' <summary>
    ''' The close button on this form uses X 46, the largest close offset in the module.
    ''' </summary>
    Public SpeakFileList_ButtonClose_PaintY As Short = 23
    Public SpeakFileList_LabelSelectedFileListText_Str As String = "File list:"
    Public SpeakFileList_LabelOpenFileEncodingTypeText_Str As String = "Text Encoding Type:"
    ''' <summary>
    ''' This caption is much shorter than the batch form's "(&amp;A)Select All Text Files", yet both
    ''' use offsets 23 and 17, so the offsets are not derived from caption length alone.
    ''' </summary>
    Public SpeakFileList_CheckBoxAllTextFileText_Str As String = "(&A)Select All"
    Public SpeakFileList_CheckBoxAllTextFileTip_Str As String = "Select All Text Files Above"
    Public SpeakFileList_CheckBoxAllTextFile_PaintX As Short = 23
    Public SpeakFileList_CheckBoxAllTextFile_PaintY As Short = 17
    Public SpeakFileList_Msg_PrepareToConvert_01_Str As String = "Please select at least one text file.                                                               "
    ''' <summary>
    ''' Same four tips as the batch conversion form, in the same order, held as separate fields.
    ''' </summary>
    Public SpeakFileList_RadioButton1Tip_Str As String = "Read source files as Default"
    Public SpeakFileList_RadioButton2Tip_Str As String = "Read source files as Unicode"
    Public SpeakFileList_RadioButton3Tip_Str As String = "Read source files as Unicode big endian"
    Public SpeakFileList_RadioButton4Tip_Str As String = "Read source files as UTF8"

    'For OptionsForm Form
    Public OptionsForm_Title_Str As String = "Options"
    ''' <summary>
    ''' The access keys on the options form (S, C, O, M, B) are all distinct.
    ''' </summary>
    Public OptionsForm_ButtonSaveOptionsText_Str As String = "(&S)Save all settings"
    Public OptionsForm_ButtonSaveOptionsTip_Str As String = "Save all settings"
    Public OptionsForm_ButtonSaveOptions_PaintX As Short = 21
    Public OptionsForm_ButtonSaveOptions_PaintY As Short = 24
    Public OptionsForm_ButtonCloseText_Str As String = "(&C)Close"
    Public OptionsForm_ButtonCloseTip_Str As String = "Close this window"
    Public OptionsForm_ButtonClose_PaintX As Short = 19
    Public OptionsForm_ButtonClose_PaintY As Short = 24
    ''' <summary>
    ''' This check box caption has no ampersand, and no PaintX or PaintY field goes with it. The
    ''' same holds for the clipboard check box below.
    ''' </summary>
    Public OptionsForm_CheckBoxDefaultColorText_Str As String = "Use default color for main interface"
    Public OptionsForm_CheckBoxDefaultColorTip_Str As String = ""
    Public OptionsForm_LabelUserDefineText_Str As String = "User define"
    ''' <summary>
    ''' &amp;O, &amp;M and &amp;B mark the three colour buttons. Each has its own offset pair below
    ''' its caption.
    ''' </summary>
    Public OptionsForm_ButtonMainBackColorText_Str As String = "(&O)Back color"
    Public OptionsForm_ButtonMainBackColorTip_Str As String = ""
    Public OptionsForm_ButtonMainBackColor_PaintX As Short = 17
    Public OptionsForm_ButtonMainBackColor_PaintY As Short = 23
    Public OptionsForm_ButtonMiddleTextColorText_Str As String = "(&M)Middle text color"
    Public OptionsForm_ButtonMiddleTextColorTip_Str As String = ""
    Public OptionsForm_ButtonMiddleTextColor_PaintX As Short = 32
    Public OptionsForm_ButtonMiddleTextColor_PaintY As Short = 23
    Public OptionsForm_ButtonBottomTextColorText_Str As String = "(&B)Bottom text color"
    Public OptionsForm_ButtonBottomTextColorTip_Str As String = ""
    Public OptionsForm_ButtonBottomTextColor_PaintX As Short = 31
    Public OptionsForm_ButtonBottomTextColor_PaintY As Short = 23
    ''' <summary>
    ''' Same idea as MainForm_ContextMenuStripTextBox1_ToolStripMenuItemClipboardText_Str, but
    ''' worded differently and held separately.
    ''' </summary>
    Public OptionsForm_CheckBoxMonitorClipboardText_Str As String = "Watch Clipboard to speak"
    Public OptionsForm_CheckBoxMonitorClipboardTip_Str As String = ""
    ''' <summary>
    ''' A doubled quote inside a VB string literal yields one quote character. The quoted caption is
    ''' the same text as ClassInstallSet32_Reg_RightClickMenu_Stop_Str, so renaming that caption
    ''' makes this option describe a menu item that no longer exists.
    ''' </summary>
    Public OptionsForm_CheckBoxIERightMenuStopGalteZo_Str As String = "Set ""Stop GalteZo speaking"" in IE right button menu (Take effect after re-open IE)"
    Public OptionsForm_CheckBoxIERightMenuStopSpeakTip_Str As String = ""
    ''' <summary>
    ''' Quotes the same caption as the check box above. The two differ only in their trailing note.
    ''' </summary>
    Public OptionsForm_CheckBoxExploreRightMenuStopGalteZo_Str As String = "Set ""Stop GalteZo speaking"" in Explore right button menu"
    Public OptionsForm_CheckBoxExploreRightMenuStopSpeakTip_Str As String = ""
    ''' <summary>
    ''' These two command strings are identical. Each differs from the caption quoted in the check
    ''' box texts only in the capital S of "Speaking", so an ordinal string comparison between them
    ''' does not match.
    ''' </summary>
    Public OptionsForm_IEMenuExtStopSpeakCommand_Str As String = "Stop GalteZo Speaking"
    Public OptionsForm_ExploreRightMenuStopSpeakCommand_Str As String = "Stop GalteZo Speaking"

    ''' <summary>
    ''' "(S)" has no ampersand, so it sets no access key. It quotes the Stop button's caption as the
    ''' user sees it, with the S underlined.
    ''' </summary>
    Public OptionsForm_CheckBoxStop_Text_Str As String = "For (S)Stop button, Enable Key Sequence(If it does not work, please re-define it)"
    Public OptionsForm_LabelStopKey_Text_Str As String = "Key:"

    'For PlayConvertedFile_Form
    Public PlayConvertedFile_Title_Str As String = "Play by Default media player"
    ''' <summary>
    ''' The three captions on this form (&amp;P, &amp;O, &amp;C) use different letters.
    ''' </summary>
    Public PlayConvertedFile_ButtonPlayText_Str As String = "(&P)Play"
    Public PlayConvertedFile_ButtonPlayTip_Str As String = "Play sound file"
    Public PlayConvertedFile_ButtonPlay_PaintX As Short = 23
    Public PlayConvertedFile_ButtonPlay_PaintY As Short = 23
    Public PlayConvertedFile_ButtonOpenFolderText_Str As String = "(&O)Open Folder"
    ''' <summary>
    ''' The tip says the button closes the window as well as opening the folder, so any change to
    ''' that button's behaviour should also update this text.
    ''' </summary>
    Public PlayConvertedFile_ButtonOpenFolderTip_Str As String = "Open folder and close this window"
    Public PlayConvertedFile_ButtonOpenFolder_PaintX As Short = 22
    Public PlayConvertedFile_ButtonOpenFolder_PaintY As Short = 23
    Public PlayConvertedFile_ButtonCloseText_Str As String = "(&C)Close"
    Public PlayConvertedFile_ButtonCloseTip_Str As String = "Close this window"
    Public PlayConvertedFile_ButtonClose_PaintX As Short = 17
    Public PlayConvertedFile_ButtonClose_PaintY As Short = 23
    Public PlayConvertedFile_LabelConvertToText_Str As String = "Convert text as:"
    ''' <summary>
    ''' Starts in lower case, so it reads as the end of a sentence begun by another label.
    ''' </summary>
    Public PlayConvertedFile_LabelSuccessText_Str As String = "sound file successfully!"
    Public PlayConvertedFile_LabelFileSize1Text_Str As String = "File size:"
    ''' <summary>
    ''' Same text as WavToMp3_LabelElapsedTime1Text_Str, held as a separate field.
    ''' </summary>
    Public PlayConvertedFile_LabelElapsedTime1Text_Str As String = "Elapsed time:"
    Public PlayConvertedFile_LabelTTSEngineName1Text_Str As String = "TTS engine:"

    'For Frm_VoiceConvertWAVFile2MP3 Form
    Public WavToMp3_Title_Str As String = "Convert wav to mp3"
    ''' <summary>
    ''' The button captions end in a colon because each introduces a file name shown next to it.
    ''' </summary>
    Public WavToMp3_ButtonSourceWavText_Str As String = "(&W)Select a wav file:"
    Public WavToMp3_ButtonSourceWavTip_Str As String = ""
    ''' <summary>
    ''' Both file buttons use 12 and 23 even though their captions differ in length, 21 and 31
    ''' characters.
    ''' </summary>
    Public WavToMp3_ButtonSourceWav_PaintX As Short = 12
    Public WavToMp3_ButtonSourceWav_PaintY As Short = 23
    Public WavToMp3_ButtonTargetMP3Text_Str As String = "(&M)Input target mp3 file name:"
    Public WavToMp3_ButtonTargetMP3Tip_Str As String = ""
    Public WavToMp3_ButtonTargetMP3_PaintX As Short = 12
    Public WavToMp3_ButtonTargetMP3_PaintY As Short = 23
    ''' <summary>
    ''' The five access keys on this form (W, M, B, S, C) are distinct.
    ''' </summary>
    Public WavToMp3_ButtonConvertText_Str As String = "(&B)Begin conversion"
    Public WavToMp3_ButtonConvertTip_Str As String = ""
    Public WavToMp3_ButtonConvert_PaintX As Short = 27
    Public WavToMp3_ButtonConvert_PaintY As Short = 23
    ''' <summary>
    ''' The two spaces are part of the caption.
    ''' </summary>
    Public WavToMp3_ButtonStopText_Str As String = "(&S)Stop  Conversion"
    Public WavToMp3_ButtonStopTip_Str As String = ""
    Public WavToMp3_ButtonStop_PaintX As Short = 26
    Public WavToMp3_ButtonStop_PaintY As Short = 23
    Public WavToMp3_ButtonCloseText_Str As String = "(&C)Close"
    Public WavToMp3_ButtonCloseTip_Str As String = "Close this window"
    Public WavToMp3_ButtonClose_PaintX As Short = 18
    Public WavToMp3_ButtonClose_PaintY As Short = 23
    Public WavToMp3_LabelElapsedTime1Text_Str As String = "Elapsed time:"
    ''' <summary>
    ''' Starts with spaces and a comma, so it reads as the tail of a sentence rather than on its
    ''' own. The folder message below has the same form.
    ''' </summary>
    Public WavToMp3_Msg_ButtonConvert_Click_01_Str As String = "  ,file not exists. Please check it."
    Public WavToMp3_Msg_ButtonConvert_Click_02_Str As String = "  ,folder not exists. Please check it."

    ''' <summary>
    ''' _01 ends with a dash and a space, so it reads as a prefix. _02 and _03 are complete phrases.
    ''' </summary>
    Public WavToMp3_LabelCompressText_01_Str As String = "Compress - "
    Public WavToMp3_LabelCompressText_02_Str As String = "Complete"
    Public WavToMp3_LabelCompressText_03_Str As String = "User stoped converting"

    'For HowToWork Form
    Public HowToWork_Title_Str As String = "Help"
    ''' <summary>
    ''' The help form uses &amp;M, &amp;A and &amp;C, all distinct.
    ''' </summary>
    Public HowToWork_ButtonOpenMenuText_Str As String = "(&M)Open Main Menu"
    Public HowToWork_ButtonOpenMenuTip_Str As String = "Click here to open main menu of GalteZo"
    Public HowToWork_ButtonOpenMenu_PaintX As Short = 47
    Public HowToWork_ButtonOpenMenu_PaintY As Short = 23
    Public HowToWork_ButtonAboutText_Str As String = "(&A)About"
    Public HowToWork_ButtonAboutTip_Str As String = "About GalteZo"
    Public HowToWork_ButtonAbout_PaintX As Short = 25
    Public HowToWork_ButtonAbout_PaintY As Short = 23
    Public HowToWork_ButtonCloseText_Str As String = "(&C)Close"
    Public HowToWork_ButtonCloseTip_Str As String = "Close this window"
    Public HowToWork_ButtonClose_PaintX As Short = 23
    Public HowToWork_ButtonClose_PaintY As Short = 23
    ''' <summary>
    ''' The four "Read detail online" captions and their "On website" tips are identical, but each
    ''' is a separate field, so they can be changed one at a time.
    ''' </summary>
    Public HowToWork_ButtonAboutVoiceText_Str As String = "Read detail online"
    Public HowToWork_ButtonAboutVoiceTip_Str As String = "On website"
    Public HowToWork_ButtonMSWordFAQText_Str As String = "Read detail online"
    Public HowToWork_ButtonMSWordFAQTip_Str As String = "On website"
    Public HowToWork_ButtonWordPerfectFAQText_Str As String = "Read detail online"
    Public HowToWork_ButtonWordPerfectFAQTip_Str As String = "On website"
    Public HowToWork_ButtonOpenOfficeFAQText_Str As String = "Read detail online"
    Public HowToWork_ButtonOpenOfficeFAQTip_Str As String = "On website"
    Public HowToWork_ButtonAppSiteText_Str As String = "Access our website"
    Public HowToWork_ButtonAppSiteTip_Str As String = "Click here to access our website"
    Public HowToWork_ButtonFAQText_Str As String = "Help online"
    Public HowToWork_ButtonFAQTip_Str As String = "More information on website"
    ''' <summary>
    ''' The help headings are complete questions, while the labels that follow them carry the steps.
    ''' </summary>
    Public HowToWork_LabelWebPage01Text_Str As String = "How to listen to text on web page?"
    ''' <summary>
    ''' The quoted caption matches ClassInstallSet32_Reg_RightClickMenu_Speak_Str. If that caption
    ''' is renamed, this instruction points users to a menu item they will not find.
    ''' </summary>
    Public HowToWork_LabelWebPage02Text_Str As String = "Re-open IE, Select text which you want to linsten to, right-click mouse and select ""Speak by GalteZo"""
    ''' <summary>
    ''' This note has no quoted caption in it, so it does not depend on any menu text elsewhere.
    ''' </summary>
    Public HowToWork_LabelWebPage03Text_Str As String = "The quality of pronunciation is determined by Text To Speech engine."
    Public HowToWork_LabelToMp301Text_Str As String = "How batch convert text files to mp3 files?"
    ''' <summary>
    ''' The sentence breaks here for the inline taskbar icon and continues in
    ''' HowToWork_LabelToMp303Text_Str, which begins right after the icon.
    ''' </summary>
    Public HowToWork_LabelToMp302Text_Str As String = "Right-click icon"
    Public HowToWork_LabelToMp303Text_Str As String = "on Taskbar right-hand, select Convert Text Files to MP3s on pop-up menu"
    Public HowToWork_LabelMSWord01Text_Str As String = "How to listen to MS Word document?"
    Public HowToWork_LabelWordPerfect01Text_Str As String = "How to listen to WordPerfect document?"
    Public HowToWork_Label1OpenOffice01Text_Str As String = "How to listen to OpenOffice  Writer document?"
    ''' <summary>
    ''' Heading for the right-click instructions that follow.
    ''' </summary>
    Public HowToWork_LabelTxtFile01Text_Str As String = "How to listen to text file(*.txt file) in explorer?"
    ''' <summary>
    ''' Quotes the same right-click caption as ClassInstallSet32_Reg_RightClickMenu_Speak_Str; keep
    ''' the two identical.
    ''' </summary>
    Public HowToWork_LabelTxtFile02Text_Str As String = "In explorer, Right-click a text file(*.txt file), select ""Speak by GalteZo""."
    Public HowToWork_LabelNotice01Text_Str As String = "Notice:"
    ''' <summary>
    ''' Ends just before the inline icon. HowToWork_LabelNotice03Text_Str begins with the full stop
    ''' that closes this sentence after the icon.
    ''' </summary>
    Public HowToWork_LabelNotice02Text_Str As String = "Look at right-bottom of screen, there is an icon"
    Public HowToWork_LabelNotice03Text_Str As String = ". Move mouse  onto the icon, Left-click the icon to"
    ''' <summary>
    ''' Third part of the notice sentence, on its own line.
    ''' </summary>
    Public HowToWork_LabelNotice04Text_Str As String = "show or hide main interface, Right-click the icon to open the application menu."
    Public HowToWork_LabelOthers01Text_Str As String = "There's a clipboard watcher inside this software. You can use it try to read aloud any text"
    ''' <summary>
    ''' A doubled quote inside the literal gives one quote character, so "Copy" and "Ctrl+C" appear
    ''' in quotes when shown.
    ''' </summary>
    Public HowToWork_LabelOthers02Text_Str As String = "which you selected by ""Copy"" or ""Ctrl+C"". This function is disabled by default."
    Public HowToWork_PictureBoxIconTaskbar1Tip_Str As String = "The application icon"
    ''' <summary>
    ''' Both taskbar icon boxes show the same tip from separate fields.
    ''' </summary>
    Public HowToWork_PictureBoxIconTaskbar2Tip_Str As String = "The application icon"
    ''' <summary>
    ''' The three toolbar tips follow one pattern, each naming its own editor.
    ''' </summary>
    Public HowToWork_PictureBoxIconMSWordTip_Str As String = "To add these icons to your MS Word toolbar, please get inofrmation online."
    Public HowToWork_PictureBoxIconWordPerfectTip_Str As String = "To add these icons to your WordPerfect toolbar, please get inofrmation online."
    Public HowToWork_PictureBoxIconOpenOfficeTip_Str As String = "To add these icons to your OpenOffice  toolbar, please get inofrmation online."
    ''' <summary>
    ''' These left positions are UShort, so none can be negative, and a value above 65535 does not
    ''' compile.
    ''' </summary>
    Public HowToWork_ButtonAboutVoiceLeft_UShort As UShort = 526
    ''' <summary>
    ''' The first inline icon on the help form. The label that continues after it is placed 22 to
    ''' the right, at 172.
    ''' </summary>
    Public HowToWork_PictureBoxIconTaskbar1_Left_UShort As UShort = 150
    ''' <summary>
    ''' Text that continues after an inline icon starts 22 past the icon: 150 and 172 here, 400 and
    ''' 422 for the notice line. The label widths depend on the English wording, so new wording may
    ''' need new left values.
    ''' </summary>
    Public HowToWork_LabelToMp303_Left_UShort As UShort = 172
    ''' <summary>
    ''' Each icon is placed at the left of its FAQ button. The spacing between them is noted below.
    ''' </summary>
    Public HowToWork_PictureBoxIconMSWord_Left_UShort As UShort = 310
    ''' <summary>
    ''' Each FAQ button sits 80 to the right of its icon: 310 and 390, 340 and 420, 380 and 460.
    ''' Moving an icon without its button breaks that spacing.
    ''' </summary>
    Public HowToWork_ButtonMSWordFAQ_Left_UShort As UShort = 390
    Public HowToWork_PictureBoxIconWordPerfect_Left_UShort As UShort = 340
    Public HowToWork_ButtonWordPerfectFAQ_Left_UShort As UShort = 420
    Public HowToWork_PictureBoxIconOpenOffice_Left_UShort As UShort = 380
    Public HowToWork_ButtonOpenOfficeFAQ_Left_UShort As UShort = 460
    ''' <summary>
    ''' The notice line starts at 70 and must end before the icon at 400, so a longer text here may
    ''' run under the icon.
    ''' </summary>
    Public HowToWork_LabelNotice02_Left_UShort As UShort = 70
    Public HowToWork_PictureBoxIconTaskbar2_Left_UShort As UShort = 400
    Public HowToWork_LabelNotice03_Left_UShort As UShort = 422
    ''' <summary>
    ''' The open-menu button sits at 554, right of the voice button at 526.
    ''' </summary>
    Public HowToWork_ButtonOpenMenu_Left_UShort As UShort = 554

    'For Frm_Installing_UserManual Form
    Public InstallingShow_Title_Str As String = "Please read the following information carefully"
    ''' <summary>
    ''' Message text and title for the same prompt. Keeping them as a pair matters because one
    ''' without the other gives an incomplete prompt.
    ''' </summary>
    Public InstallingShow_MsgText_Str As String = "Did you read this window's information carefully?"
    Public InstallingShow_MsgTitle_Str As String = "Installing GalteZo"
    ''' <summary>
    ''' "(&amp;N)Next" and "(&amp;B)Back" both have eight characters and share offsets 23 and 22.
    ''' </summary>
    Public InstallingShow_ButtonNextText_Str As String = "(&N)Next"
    Public InstallingShow_ButtonNext_PaintX As Short = 23
    Public InstallingShow_ButtonNext_PaintY As Short = 22
    Public InstallingShow_ButtonBackText_Str As String = "(&B)Back"
    Public InstallingShow_ButtonBack_PaintX As Short = 23
    Public InstallingShow_ButtonBack_PaintY As Short = 22
    ''' <summary>
    ''' Each field keeps the single Image created when the module initializes, and reading
    ''' My.Resources again returns a separate object. Every reader shares these instances. Disposing
    ''' one, for example through a PictureBox that owns it, leaves the field pointing at a disposed
    ''' image for later users.
    ''' </summary>
    Public InstallingShow_PictureBox1_Image01 As System.Drawing.Image = My.Resources.P01Function_EN
    Public InstallingShow_PictureBox1_Image02 As System.Drawing.Image = My.Resources.P02UsageIE_EN
    Public InstallingShow_PictureBox1_Image03 As System.Drawing.Image = My.Resources.P03UsageMSWord_EN
    Public InstallingShow_PictureBox1_Image04 As System.Drawing.Image = My.Resources.P04aboutVoice_EN


    'For SetAlarmClock_Form
    Public SetAlarmClock_Title_Str As String = "Set Alarm Clock"
    ''' <summary>
    ''' The alarm form uses &amp;B, &amp;T, &amp;S and &amp;C, all distinct.
    ''' </summary>
    Public SetAlarmClock_ButtonSelectBellFileText_Str As String = "(&B)Bell file"
    Public SetAlarmClock_ButtonSelectBellFileTip_Str As String = "Select a short wav sound file if you like"
    Public SetAlarmClock_ButtonSelectBellFile_PaintX As Short = 35
    ''' <summary>
    ''' Y 23 is the single-line value; the two-line buttons below use 33 and 26.
    ''' </summary>
    Public SetAlarmClock_ButtonSelectBellFile_PaintY As Short = 23
    ''' <summary>
    ''' The vbCrLf splits the caption over two lines, and it goes with a larger Y offset (33) than
    ''' the 23 used by the single-line buttons.
    ''' </summary>
    Public SetAlarmClock_ButtonTestText_Str As String = "(&T)Test bell and" & vbCrLf & "alarm sentence"
    Public SetAlarmClock_ButtonTestTip_Str As String = "Hear alarm clock format"
    Public SetAlarmClock_ButtonTest_PaintX As Short = 15
    Public SetAlarmClock_ButtonTest_PaintY As Short = 33
    ''' <summary>
    ''' Also two lines; its Y offset is 26.
    ''' </summary>
    Public SetAlarmClock_ButtonSaveText_Str As String = "(&S)Save all" & vbCrLf & "settings"
    Public SetAlarmClock_ButtonSaveTip_Str As String = "Apply all settings"
    Public SetAlarmClock_ButtonSave_PaintX As Short = 31
    Public SetAlarmClock_ButtonSave_PaintY As Short = 26
    ''' <summary>
    ''' The alarm form's close button uses X 36.
    ''' </summary>
    Public SetAlarmClock_ButtonCloseText_Str As String = "(&C)Close"
    Public SetAlarmClock_ButtonCloseTip_Str As String = "Close this window"
    Public SetAlarmClock_ButtonClose_PaintX As Short = 36
    Public SetAlarmClock_ButtonClose_PaintY As Short = 23
    Public SetAlarmClock_Label1BasicText_Str As String = "Basic settings"
    Public SetAlarmClock_CheckBoxIsSayEveryHourText_Str As String = "Hour"
    Public SetAlarmClock_CheckBoxIsSayEveryHalfText_Str As String = "Half"
    Public SetAlarmClock_CheckBoxIsSayEveryQuarterText_Str As String = "Quarter"
    Public SetAlarmClock_LabelBasicAlarmText_Str As String = "Alarm"
    Public SetAlarmClock_LabelSoundFileText_Str As String = "Bell sound:"
    Public SetAlarmClock_LabelAlarmSentenceText_Str As String = "Sound sentence:"
    ''' <summary>
    ''' The trailing space is part of the value. "o'clock" and "minute" on the next lines have none.
    ''' </summary>
    Public SetAlarmClock_TextBoxSaySentenceText_Str As String = "The time is "
    Public SetAlarmClock_TextBoxSaySentenceHourText_Str As String = "o'clock"
    Public SetAlarmClock_TextBoxSaySentenceMinuteText_Str As String = "minute"
    Public SetAlarmClock_LabelAdvancedText_Str As String = "Advanced settings"
    ''' <summary>
    ''' Two-part caption. The unit "minutes" is held separately in LabelEveryMinuteText_Str.
    ''' </summary>
    Public SetAlarmClock_CheckBoxIsSayatIntervalsOfSomeMinutesText_Str As String = "Alarm at intervals of"
    Public SetAlarmClock_LabelEveryMinuteText_Str As String = "minutes"
    ''' <summary>
    ''' "Alarm at" has no trailing space, while the every-day caption below, "Alarm at ", keeps one,
    ''' so the two values differ.
    ''' </summary>
    Public SetAlarmClock_CheckBoxIsSayatMinuteofEveryHourText_Str As String = "Alarm at"
    Public SetAlarmClock_LabelAtMinuteOfHourText_Str As String = "minute every hour"
    Public SetAlarmClock_CheckBoxIsSayatTimeEveryDayText_Str As String = "Alarm at "
    Public SetAlarmClock_LabelAtHourText_Str As String = "hour"
    Public SetAlarmClock_LabelAtMinuteText_Str As String = "minute"
    ''' <summary>
    ''' Closes the every-day alarm phrase that begins with CheckBoxIsSayatTimeEveryDayText_Str.
    ''' </summary>
    Public SetAlarmClock_LabelTimesText_Str As String = "times every day"
    Public SetAlarmClock_Msg_NoBellFile_Str As String = "Bell file does not exist"
    'For Slide read aloud FORM
    Public SlideReadAloud_Title_Str As String = "Slide read aloud words"
    ''' <summary>
    ''' The slide form has twelve captions with access keys (B, S, U, P, N, C, W, E, O, F, D, R),
    ''' and no letter is used twice.
    ''' </summary>
    Public SlideReadAloud_ButtonBeginText_Str As String = "(&B)Begin"
    Public SlideReadAloud_ButtonBeginTip_Str As String = "Begin slide read aloud words"
    Public SlideReadAloud_ButtonBegin_PaintX As Short = 20
    Public SlideReadAloud_ButtonBegin_PaintY As Short = 23
    Public SlideReadAloud_ButtonStopText_Str As String = "(&S)Stop"
    Public SlideReadAloud_ButtonStopTip_Str As String = "Stop read aloud"
    Public SlideReadAloud_ButtonStop_PaintX As Short = 23
    Public SlideReadAloud_ButtonStop_PaintY As Short = 23
    ''' <summary>
    ''' Pause and Resume share &amp;U, so the same key keeps working while the button switches
    ''' between the two captions.
    ''' </summary>
    Public SlideReadAloud_ButtonPause_PauseText_Str As String = "(&U)Pause"
    ''' <summary>
    ''' Pause and Resume also share X 17 and Y 23, though "(&amp;U)Pause" has 9 characters and
    ''' "(&amp;U)Resume" has 10.
    ''' </summary>
    Public SlideReadAloud_ButtonPause_PauseTip_Str As String = "Pause read aloud"
    Public SlideReadAloud_ButtonPause_PausePaintX As Short = 17
    Public SlideReadAloud_ButtonPause_PausePaintY As Short = 23
    Public SlideReadAloud_ButtonPause_ResumeText_Str As String = "(&U)Resume"
    Public SlideReadAloud_ButtonPause_ResumeTip_Str As String = "Resume read aloud"
    Public SlideReadAloud_ButtonPause_ResumePaintX As Short = 17
    Public SlideReadAloud_ButtonPause_ResumePaintY As Short = 23
    Public SlideReadAloud_ButtonPreviousText_Str As String = "(&P)Previous"
    Public SlideReadAloud_ButtonPreviousTip_Str As String = "Read aloud previous word"
    Public SlideReadAloud_ButtonPrevious_PaintX As Short = 15
    Public SlideReadAloud_ButtonPrevious_PaintY As Short = 23
    Public SlideReadAloud_ButtonNextText_Str As String = "(&N)Next"
    Public SlideReadAloud_ButtonNextTip_Str As String = "Read aloud next word"
    Public SlideReadAloud_ButtonNext_PaintX As Short = 23
    Public SlideReadAloud_ButtonNext_PaintY As Short = 23
    Public SlideReadAloud_ButtonCloseText_Str As String = "(&C)Close"
    Public SlideReadAloud_ButtonCloseTip_Str As String = "Close this window"
    Public SlideReadAloud_ButtonClose_PaintX As Short = 18
    Public SlideReadAloud_ButtonClose_PaintY As Short = 23
    ''' <summary>
    ''' Captions longer than about twelve characters here get X 15 or 16, while shorter ones get 18
    ''' to 26.
    ''' </summary>
    Public SlideReadAloud_ButtonSelectText_Str As String = "(&W)Select word file"
    Public SlideReadAloud_ButtonSelectTip_Str As String = "Select word list file"
    Public SlideReadAloud_ButtonSelect_PaintX As Short = 16
    Public SlideReadAloud_ButtonSelect_PaintY As Short = 23
    Public SlideReadAloud_ButtonEditText_Str As String = "(&E)Edit"
    Public SlideReadAloud_ButtonEditTip_Str As String = "Edit word list file"
    Public SlideReadAloud_ButtonEdit_PaintX As Short = 26
    Public SlideReadAloud_ButtonEdit_PaintY As Short = 23
    Public SlideReadAloud_ButtonColorText_Str As String = "(&O)Back Color"
    Public SlideReadAloud_ButtonColorTip_Str As String = "Change BackColor"
    Public SlideReadAloud_ButtonColor_PaintX As Short = 15
    Public SlideReadAloud_ButtonColor_PaintY As Short = 23
    Public SlideReadAloud_ButtonFontText_Str As String = "(&F)Font"
    Public SlideReadAloud_ButtonFontTip_Str As String = "Change word font"
    Public SlideReadAloud_ButtonFont_PaintX As Short = 24
    Public SlideReadAloud_ButtonFont_PaintY As Short = 23
    ''' <summary>
    ''' Both check boxes on this form use X 24 and Y 17.
    ''' </summary>
    Public SlideReadAloud_CheckBoxFullWindowText_Str As String = "(&D)Full window"
    Public SlideReadAloud_CheckBoxFullWindowTip_Str As String = "Full screen when reading aloud"
    Public SlideReadAloud_CheckBoxFullWindow_PaintX As Short = 24
    Public SlideReadAloud_CheckBoxFullWindow_PaintY As Short = 17
    Public SlideReadAloud_CheckBoxRandomText_Str As String = "(&R)Random"
    Public SlideReadAloud_CheckBoxRandomTip_Str As String = "Random read aloud word"
    Public SlideReadAloud_CheckBoxRandom_PaintX As Short = 24
    Public SlideReadAloud_CheckBoxRandom_PaintY As Short = 17
    ''' <summary>
    ''' The tip says the scroll bar sets the interval in seconds.
    ''' </summary>
    Public SlideReadAloud_HScrollBar1Tip_Str As String = "Read aloud interval second"

    ''' <summary>
    ''' Like the wav-to-mp3 messages, these begin mid-sentence, so the subject has to come before
    ''' them. _02 also carries trailing spaces that are part of the value.
    ''' </summary>
    Public SlideReadAloud_Msg_ButtonBegin_Click_01_Str As String = " not exists. Please check it."
    Public SlideReadAloud_Msg_ButtonBegin_Click_02_Str As String = " is empty                   "
    ''' <summary>
    ''' These two tips swap when the window changes between full and normal size. Each names the
    ''' state the double click restores.
    ''' </summary>
    Public SlideReadAloud_ScreenFull_LabelWordTip_Str As String = "Double click to restore default window"
    Public SlideReadAloud_ScreenNormal_LabelWordTip_Str As String = "Double click to resotre full window"
    ''' <summary>
    ''' Same words as MainForm_LabelSelectVoiceTip_Str, but that value ends with a space and this
    ''' one ends with the colon.
    ''' </summary>
    Public SlideReadAloud_LabelCurrentVoiceText_Str As String = "Current Voice:"

    'For MenuForm
    Public MenuForm_ButtonForumText_Str As String = "(&M)GalteZo message board"
    ''' <summary>
    ''' Every menu form button uses X 13 and Y 21 whatever its caption length. Other forms give the
    ''' same "(&amp;C)Close" caption X values from 17 to 46.
    ''' </summary>
    Public MenuForm_ButtonForumTip_Str As String = "Access our message board"
    Public MenuForm_ButtonForum_PaintX As Short = 13
    Public MenuForm_ButtonForum_PaintY As Short = 21
    ''' <summary>
    ''' &amp;V appears only on this button in the menu form.
    ''' </summary>
    Public MenuForm_ButtonDownLoadTTSText_Str As String = "(&V)Download more language voices"
    Public MenuForm_ButtonDownLoadTTSTip_Str As String = "Access our website and get more  language voices"
    Public MenuForm_ButtonDownLoadTTS_PaintX As Short = 13
    Public MenuForm_ButtonDownLoadTTS_PaintY As Short = 21
    Public MenuForm_ButtonOptionsText_Str As String = "(&P)Options"
    Public MenuForm_ButtonOptionsTip_Str As String = "Option settings"
    Public MenuForm_ButtonOptions_PaintX As Short = 13
    Public MenuForm_ButtonOptions_PaintY As Short = 21
    Public MenuForm_ButtonSayTimeText_Str As String = "(&K)Set Alarm Clock"
    ''' <summary>
    ''' The leading space is part of the tip text.
    ''' </summary>
    Public MenuForm_ButtonSayTimeTip_Str As String = " Set Alarm Clock"
    Public MenuForm_ButtonSayTime_PaintX As Short = 13
    Public MenuForm_ButtonSayTime_PaintY As Short = 21
    ''' <summary>
    ''' "(A)" has no ampersand, so this button has no access key and does not clash with About's
    ''' &amp;A.
    ''' </summary>
    Public MenuForm_ButtonSayTimeStopText_Str As String = "(A)Stop Alarm Clock"
    Public MenuForm_ButtonSayTimeStopTip_Str As String = "Stop Alarm Clock sound"
    Public MenuForm_ButtonSayTimeStop_PaintX As Short = 13
    Public MenuForm_ButtonSayTimeStop_PaintY As Short = 21
    ''' <summary>
    ''' About keeps &amp;A, the only A access key on the menu form.
    ''' </summary>
    Public MenuForm_ButtonAboutText_Str As String = "(&A)About"
    Public MenuForm_ButtonAboutTip_Str As String = "About GalteZo"
    Public MenuForm_ButtonAbout_PaintX As Short = 13
    Public MenuForm_ButtonAbout_PaintY As Short = 21
    Public MenuForm_ButtonSlideReadText_Str As String = "(&L)Slide speak words"
    Public MenuForm_ButtonSlideReadTip_Str As String = "Read aloud word one by one from a words list file"
    Public MenuForm_ButtonSlideRead_PaintX As Short = 13
    Public MenuForm_ButtonSlideRead_PaintY As Short = 21
    Public MenuForm_ButtonWav2Mp3Text_Str As String = "(&W)Convert a wav file to mp3"
    Public MenuForm_ButtonWav2Mp3Tip_Str As String = "Convert wav file to MP3"
    Public MenuForm_ButtonWav2Mp3_PaintX As Short = 13
    Public MenuForm_ButtonWav2Mp3_PaintY As Short = 21
    Public MenuForm_ButtonTextFiles2SoundFilesText_Str As String = "(&B)Batch convert text files to MP3s"
    Public MenuForm_ButtonTextFiles2SoundFilesTip_Str As String = "Batch convert text files to Wav or MP3 files"
    Public MenuForm_ButtonTextFiles2SoundFiles_PaintX As Short = 13
    Public MenuForm_ButtonTextFiles2SoundFiles_PaintY As Short = 21
    Public MenuForm_ButtonSpeakFileListText_Str As String = "(&F)Speak file list"
    Public MenuForm_ButtonSpeakFileListTip_Str As String = "Select files to speak"
    Public MenuForm_ButtonSpeakFileList_PaintX As Short = 13
    Public MenuForm_ButtonSpeakFileList_PaintY As Short = 21
    Public MenuForm_ButtonOpenText_Str As String = "(&O)Open"
    Public MenuForm_ButtonOpenTip_Str As String = "Open a text file and ready to speak"
    Public MenuForm_ButtonOpen_PaintX As Short = 13
    Public MenuForm_ButtonOpen_PaintY As Short = 21
    Public MenuForm_ButtonHelpText_Str As String = "(&H)Help"
    Public MenuForm_ButtonHelpTip_Str As String = "Help"
    Public MenuForm_ButtonHelp_PaintX As Short = 13
    Public MenuForm_ButtonHelp_PaintY As Short = 21
    ''' <summary>
    ''' Speak, Pause and Resume have separate X fields, all 13, and share one Y field.
    ''' </summary>
    Public MenuForm_ButtonSpeak_Speak_PaintX As Short = 13
    Public MenuForm_ButtonSpeak_Pause_PaintX As Short = 13
    Public MenuForm_ButtonSpeak_Resume_PaintX As Short = 13
    Public MenuForm_ButtonSpeak_PaintY As Short = 21
    ''' <summary>
    ''' Stop, Exit and Close keep &amp;S, &amp;E and &amp;C. Together with the letters above, the
    ''' menu form uses fourteen distinct keys.
    ''' </summary>
    Public MenuForm_ButtonStopText_Str As String = "(&S)Stop"
    Public MenuForm_ButtonStopTip_Str As String = "Stop speaking"
    Public MenuForm_ButtonStop_PaintX As Short = 13
    Public MenuForm_ButtonStop_PaintY As Short = 21
    Public MenuForm_ButtonExitText_Str As String = "(&E)Exit"
    Public MenuForm_ButtonExitTip_Str As String = "Exit GalteZo"
    Public MenuForm_ButtonExit_PaintX As Short = 13
    Public MenuForm_ButtonExit_PaintY As Short = 21
    Public MenuForm_ButtonCloseText_Str As String = "(&C)Close"
    Public MenuForm_ButtonCloseTip_Str As String = "Close main menu"
    Public MenuForm_ButtonClose_PaintX As Short = 13
    Public MenuForm_ButtonClose_PaintY As Short = 21
    'For MainForm
    Public MainForm_AppNotifyIconText_Str As String = "GalteZo" & vbCrLf & "L-click hide/show main window" & vbCrLf & "R-click to main menu"
    ''' <summary>
    ''' The Vista and XP tips hold identical text. Each is a separate value, so editing one leaves
    ''' the other unchanged.
    ''' </summary>
    Public MainForm_TextBox1Tip_Vista_Str As String = "Basic usage: " & vbCrLf & "1.Paste text here, double-click to read aloud or stop." & vbCrLf & "2.Click ""Convert"" to convert text to wav or mp3 file"
    Public MainForm_TextBox1Tip_WinXP_Str As String = "Basic usage: " & vbCrLf & "1.Paste text here, double-click to read aloud or stop." & vbCrLf & "2.Click ""Convert"" to convert text to wav or mp3 file"
    ''' <summary>
    ''' Two lines split by vbCrLf. The second names the site where the full version is obtained.
    ''' </summary>
    Public MainForm_TextBox1TrialVersionLimitedTip_Str As String = "Trila version only can speak, convert limited length of text." & vbCrLf & "Access galtezo.example to get full version."
    ''' <summary>
    ''' Identical to MainForm_LabelDeclareTip_Str, held as a separate field.
    ''' </summary>
    Public MainForm_PictureBoxLogoTip_Str As String = "Left-click to get help" & vbCrLf & "Right-click to open main menu"
    ''' <summary>
    ''' Its first line matches AboutForm_LabelOSText_Str, and a second line follows.
    ''' </summary>
    Public MainForm_PictureBoxOSTip_Str As String = "Designed for(include 32-bit and 64-bit):" & vbCrLf & "Windows 98/ME/2000/XP/2003/Vista"
    Public MainForm_LabelDeclareTip_Str As String = "Left-click to get help" & vbCrLf & "Right-click to open main menu"
    Public MainForm_ComboBoxSelectVoiceTip_Str As String = "Click here to select voice"
    ''' <summary>
    ''' The trailing space is part of the value.
    ''' </summary>
    Public MainForm_LabelSelectVoiceTip_Str As String = "Current Voice: "
    ''' <summary>
    ''' Odd field name, as it stands. The caption is the same as the file list form's, with offsets
    ''' 53 and 23.
    ''' </summary>
    Public MainForm_ButtonSpeak_GalteZo_Str As String = "(&R)Speak"
    Public MainForm_ButtonSpeak_SpeakTip_Str As String = "Galtezo from cursor or which you selected"
    Public MainForm_ButtonSpeak_Speak_PaintX As Short = 53
    Public MainForm_ButtonSpeak_Speak_PaintY As Short = 23
    ''' <summary>
    ''' Speak, Pause and Resume all use &amp;R for the same reason: the button swaps captions and
    ''' the access key stays put.
    ''' </summary>
    Public MainForm_ButtonSpeak_PauseText_Str As String = "(&R)Pause"
    Public MainForm_ButtonSpeak_PauseTip_Str As String = "Pause Speaking"
    Public MainForm_ButtonSpeak_Pause_PaintX As Short = 52
    Public MainForm_ButtonSpeak_Pause_PaintY As Short = 23
    Public MainForm_ButtonSpeak_ResumeText_Str As String = "(&R)Resume"
    Public MainForm_ButtonSpeak_ResumeTip_Str As String = "Resume Speaking"
    Public MainForm_ButtonSpeak_Resume_PaintX As Short = 45
    Public MainForm_ButtonSpeak_Resume_PaintY As Short = 23
    ''' <summary>
    ''' Stop uses &amp;S. Speak, Open and Convert take R, O and C, so no two main buttons share a
    ''' key.
    ''' </summary>
    Public MainForm_ButtonStopText_Str As String = "(&S)Stop"
    Public MainForm_ButtonStopTip_Str As String = "Stop Speaking"
    Public MainForm_ButtonStop_PaintX As Short = 59
    Public MainForm_ButtonStop_PaintY As Short = 23
    Public MainForm_ButtonOpenText_Str As String = "(&O)Open"
    Public MainForm_ButtonOpenTip_Str As String = "Open a text file and ready to speak"
    Public MainForm_ButtonOpen_PaintX As Short = 55
    Public MainForm_ButtonOpen_PaintY As Short = 23
    ''' <summary>
    ''' The trailing space is part of the value.
    ''' </summary>
    Public MainForm_ButtonOpenFilesoftypeText_Str As String = "Text Documents "
    ''' <summary>
    ''' Convert and Stop Conversion share &amp;C, so the key stays the same while the button swaps
    ''' captions. The 11-character caption gets X 53 and the 19-character one gets X 24.
    ''' </summary>
    Public MainForm_ButtonConvertText_Str As String = "(&C)Convert"
    Public MainForm_ButtonConvertTip_Str As String = "Convert text to wav or mp3 file"
    Public MainForm_ButtonConvert_PaintX As Short = 53
    Public MainForm_ButtonConvert_PaintY As Short = 23
    Public MainForm_ButtonConvert_StopConversionText_Str As String = "(&C)Stop Conversion"
    Public MainForm_ButtonConvert_StopConversionTip_Str As String = "Stop  Conversion"
    Public MainForm_ButtonConvert_StopConversion_PaintX As Short = 24
    Public MainForm_ButtonConvert_StopConversion_PaintY As Short = 23
    ''' <summary>
    ''' No ampersand in the caption, and both offsets are 0.
    ''' </summary>
    Public MainForm_ButtonStopAlarmClockText_Str As String = "Stop Alarm Clock"
    Public MainForm_ButtonStopAlarmClockTip_Str As String = ""
    Public MainForm_ButtonStopAlarmClock_PaintX As Short = 0
    Public MainForm_ButtonStopAlarmClock_PaintY As Short = 0
    ''' <summary>
    ''' These main window labels have no colon, unlike "Length:" below.
    ''' </summary>
    Public MainForm_LabelVolumeText_Str As String = "Vol"
    Public MainForm_NumericUpDownVolumeTip_Str As String = "Change volume"
    Public MainForm_LabelTimesText_Str As String = "Repeat"
    Public MainForm_NumericUpDownReadaloudTimesTip_Str As String = "Change repeat times"
    Public MainForm_LabelRateText_Str As String = "Rate"
    Public MainForm_NumericUpDownRateTip_Str As String = "Change speak rate"
    Public MainForm_LabelTextBoxLengthText_Str As String = "Length:"
    Public MainForm_LabelTextBoxLengthTip_Str As String = "Lenght of text"
    ''' <summary>
    ''' Two-line link text split by vbCrLf. Its tip also spans two lines.
    ''' </summary>
    Public MainForm_LinkLabelNewVersionText_Str As String = "Download" & vbCrLf & "new version"
    Public MainForm_LinkLabelNewVersionTip_Str As String = "Found new version, Left-click here to download it." & vbCrLf & "Right-click to open main menu"

    ''' <summary>
    ''' Odd field name, as it stands. The context menu captions have no ampersands and no offset
    ''' fields.
    ''' </summary>
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemSpeak_GalteZo_Str As String = "Speak"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemSpeak_PauseText_Str As String = "Pause"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemSpeak_ResumeText_Str As String = "Resume"
    ''' <summary>
    ''' Same text as the file list menu caption, but without the access key or offsets.
    ''' </summary>
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemSpeakFileListText_Str As String = "Speak file list"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemSpeakFileListTip_Str As String = "Select files to speak"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemSpeakParagraphCircularlyText_Str As String = "Speak paragraph circularly"
    ''' <summary>
    ''' The tip's own text asks for a number greater than 1.
    ''' </summary>
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemSpeakParagraphCircularlyTip_Str As String = "Galtezo according to paragraph circularly.Cyc number must big than 1"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemConvertParagraphCircularlyText_Str As String = "Convert paragraph circularly"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemConvertParagraphCircularlyTip_Str As String = "Convert text to wav or mp3 file according to paragraph circularly"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemStopText_Str As String = "Stop"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemStopTip_Str As String = "Stop speaking"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemOpenText_Str As String = "Open"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemOpenTip_Str As String = "Open a text file and ready to speak"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemConvertSelectedTextText_Str As String = "Convert selected text"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemConvertSelectedTextTip_Str As String = "Convert selected text too wav or mp3 file"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemCutText_Str As String = "Cut"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemCutTip_Str As String = "Cut selected text"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemCopyText_Str As String = "Copy"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemCopyTip_Str As String = "Copy selected text"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemPasteText_Str As String = "Paste"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemPasteTip_Str As String = "Paste text of clipboard here and ready too speak"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemDeleteText_Str As String = "Delete"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemDeleteTip_Str As String = "Delete selected text"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemSelectAllText_Str As String = "Select All"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemSelectAllTip_Str As String = "Select all text"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemHelpText_Str As String = "Help"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemHelpTip_Str As String = "Usage guider"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemClipboardText_Str As String = "Watch Clipboard"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemClipboardTip_Str As String = "Watch Clipboard and try to galtezo of Clipboard"

    ''' <summary>
    ''' The colour and font items take their captions from these fields, like the items above.
    ''' </summary>
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemTextBox1BackColorText_Str As String = "TextBox Back Color"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemTextBox1BackColorTip_Str As String = "Select textbox back color"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemTextBox1FontText_Str As String = "TextBox Font"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemTextBox1FontTip_Str As String = "Select textbox font and colr"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemRightToLeftReadingOrderText_Str As String = "Right to left Reading order"
    ''' <summary>
    ''' These two tips stay empty.
    ''' </summary>
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemRightToLeftReadingOrderTip_Str As String = ""
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemInsertUnicodeControlCharacterText_Str As String = "Insert Unicode control character"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemInsertUnicodeControlCharacterTip_Str As String = ""
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemExitText_Str As String = "Exit"
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItemExitTip_Str As String = "Exit GalteZo"
    ''' <summary>
    ''' Same wording as the batch form's _01 and _02 messages, without their padding.
    ''' </summary>
    Public MainForm_Msg_ButtonStopConvert_Click_01_Str As String = "Can't create TTS4 sound file!"
    Public MainForm_Msg_ButtonStopConvert_Click_02_Str As String = "Can't create TTS4 sound file! Please change soure text file name to another name and try again."
    ''' <summary>
    ''' Names the helper program shown to the user when conversion fails.
    ''' </summary>
    Public MainForm_Msg_ButtonStopConvert_Click_03_Str As String = "Unknown error in TextToWavFileTool32.exe when converting"
    Public MainForm_Msg_ButtonStopConvert_Click_04_Str As String = "You Stop the conversion process"

    ''' <summary>
    ''' Worded as a question, so the message expects a yes or no answer.
    ''' </summary>
    Public MainForm_Msg_ButtonSpeakAndConvertlimited_Str As String = "Trial version only can speak, convert limited length of text. Would you like upgrading to full version?"
    ''' <summary>
    ''' Three lines joined by vbCrLf.
    ''' </summary>
    Public MainForm_LabelDeclareText_Str As String = "Take care of your neck and eyes." & vbCrLf & "Text to speech, to mp3, listen to stories anywhere." & vbCrLf & "Correct documents easily with both ears and eyes."
    ''' <summary>
    ''' Starts in lower case, so it reads as the tail of a sentence.
    ''' </summary>
    Public MainForm_BatchText2Sound_Msg_SaveTextas_01_Str As String = "can not convert text to sound file"
    ''' <summary>
    ''' The two trailing spaces are part of the value.
    ''' </summary>
    Public MainForm_LabelShowTextFileName_Str As String = "File:  "

    ''' <summary>
    ''' _000 is a sentence, while _001 to _003 are voice names.
    ''' </summary>
    Public SelectVoice_Msg_ListBox1_Click_000_Str As String = "Windows Vista can not use"
    Public SelectVoice_Msg_ListBox1_Click_001_Str As String = "Microsoft Mary (TTS5.1)"
    Public SelectVoice_Msg_ListBox1_Click_002_Str As String = "Microsoft Mike (TTS5.1)"
    Public SelectVoice_Msg_ListBox1_Click_003_Str As String = "Microsoft Simplified Chinese (TTS5.1)"
    ''' <summary>
    ''' Ends on "from ", and _02 holds only the closing "?". The sentence is incomplete unless
    ''' something is placed between the two parts.
    ''' </summary>
    Public SelectVoice_Msg_LoadTTS_01_Str As String = "Can not find appropriate speech engine! Download free speech engine from "
    Public SelectVoice_Msg_LoadTTS_02_Str As String = "?"


    'For Dailogclass
    Public DialogClass_Open_Title_Str As String = "Open"
    ''' <summary>
    ''' The open dialog uses "Encoding:", and the save dialog below uses "Text Encoding:".
    ''' </summary>
    Public DialogClass_Open_EncodingText_Str As String = "Encoding:"
    Public DialogClass_SaveAs_SaveAsTitle_Str As String = "Convert to"
    Public DialogClass_SaveAs_EncodingText_Str As String = "Text Encoding:"
    ''' <summary>
    ''' Label for the bit-rate choice when saving as mp3.
    ''' </summary>
    Public DialogClass_SaveAs_Mp3BitRateText_Str As String = "Mp3 Bit rate:"



End Module
