''' <summary>
''' Keeps the program's fixed texts and settings in one place: titles, version, site addresses,
''' default voice names, ad settings, registry and toolbar captions, dialog captions, resource
''' images and a language table. Every value is a public module field with an initializer, so it is
''' set once when the module is first used, and other code reads it by name. MainFormTitle_Str is
''' built from two fields declared above it, so their order matters. AllWindowsLanguageNameID_Str
''' pairs each language name with a two-character hex code, and LanguageNameIDLastIndex_Int16 gives
''' the table's last row index.
''' </summary>
Module ModuleLanguageUIConstant
    '将版本统一到这个地方，每个用到的地方都使用这里定义的版本
    '最大的长度
    Public LimitedCompareLength_Int As Integer = 1000 '确定加载的速度
    '英文名称都加Latin
    Public AppLatinName_Str As String = "TelviNia"
    ''' <summary>
    ''' This local-language name is a separate field from AppLatinName_Str; only the Latin name goes
    ''' into MainFormTitle_Str.
    ''' </summary>
    Public AppLangName_Str As String = "听网页"
    '版本号 ==== 年月日 ====
    Public AppVersion_String As String = "20090219"
    '字符串的最大长度
    Public LimitedMaxLength_Int As Integer = Integer.MaxValue

    ''' <summary>
    ''' Module field initializers run top to bottom, so AppLatinName_Str and AppVersion_String must
    ''' stay above this line. If they were below, they would still be Nothing here, and Nothing
    ''' concatenates as an empty string, leaving only " v". FirstMain finds a running instance by
    ''' this exact title, so changing either part changes which window a new launch looks for.
    ''' </summary>
    Public MainFormTitle_Str As String = AppLatinName_Str & " v" & AppVersion_String
    Public Author_String As String = "李华"

    '***********************************************
    '****************** Assembly Info
    '***********************************************
    Public Assembly_Title_Str As String = "belnelor"
    ''' <summary>
    ''' These are ordinary runtime strings. Changing them does not change the attributes compiled
    ''' into the assembly.
    ''' </summary>
    Public Assembly_Description_Str As String = "belnelor"
    Public Assembly_Company_Str As String = "speakapp.example"
    Public Assembly_Product_Str As String = "belnelor"
    Public Assembly_Copyright_Str As String = "LiHua"
    Public Assembly_Trademark_Str As String = "speakapp.example" '暂时改为网址
    Public Assembly_Culture_Str As String = ""


    '***********************************************
    '****************** My.Application
    '***********************************************

    Public MyApp_AppFullEmail_Str As String = "author@mail.example"
    ''' <summary>
    ''' The full and trial e-mail fields hold the same value, as do the two get-version URLs below.
    ''' Code that picks one by version type gets the same result either way.
    ''' </summary>
    Public MyApp_AppTrialEmail_Str As String = "author@mail.example"
    Public MyApp_AppSiteUrl_Str As String = "http://www.speakapp.example"
    Public MyApp_AppURL_Str As String = "http://www.speakapp.example/app"
    Public GetFullVersionURL_Str As String = "http://www.speakapp.example/app"
    Public GetTrialVersionURL_Str As String = "http://www.speakapp.example/app"
    ''' <summary>
    ''' The _SC suffix appears in this update page, in the ad paths below and in the resource image
    ''' names alike.
    ''' </summary>
    Public CheckUpdateURL_Str As String = "http://www.speakapp.example/app/version/version_SC.shtml"




    '***********************************************
    '****************** 默认语音
    '***********************************************
    Public Application_Default_TTS51VoiceLabel_Text_Str As String = "Microsoft Lili - Chinese (China) (TTS5.1)"
    ''' <summary>
    ''' Each Name field is its Label field without the engine tag. For example, the label is the
    ''' name followed by " (TTS5.1)", and "Mary (TTS4.0)" becomes "Mary". Matching against installed
    ''' voice names therefore works with the Name fields, not the Label fields.
    ''' </summary>
    Public Application_Default_TTS51VoiceName_Str As String = "Microsoft Lili - Chinese (China)"
    Public Application_Default_TTS40VoiceLabel_Text_Str As String = "Mary (TTS4.0)"
    Public Application_Default_TTS40VoiceName_Str As String = "Mary"

    '***********************************************
    '**************** ads constant
    '***********************************************
    Public Ads_IncludeAds_Boolean As Boolean = True
    Public Ads_WebBrowserAdsCheckUrl_Str As String = "http://www.speakapp.example/app/Ads/SC/AdsSet.shtml" '放置广告
    ''' <summary>
    ''' Ads_URLHeader_Str ends with a slash, so a relative ad path can be appended directly.
    ''' </summary>
    Public Ads_URLHeader_Str As String = "http://www.speakapp.example/app/Ads/SC/" '广告URL相对路径

    '***********************************************
    '********* ClassInstallSet32 中使用到的常量
    '***********************************************
    Public ClassInstallSet32_Reg_RightClickMenu_Speak_Str As String = "听网页朗读"
    Public ClassInstallSet32_Reg_RightClickMenu_Stop_Str As String = "听网页停止朗读"
    ''' <summary>
    ''' The toolbar Speak and Stop captions repeat the right-click menu texts but are separate
    ''' fields, so changing one does not change the other.
    ''' </summary>
    Public ClassInstallSet32_Reg_IEToolBar_Speak_Str As String = "听网页朗读"
    Public ClassInstallSet32_Reg_IEToolBar_SelectVoice_Str As String = "改变声音"
    Public ClassInstallSet32_Reg_IEToolBar_Pause_Str As String = "暂停或继续朗读"
    Public ClassInstallSet32_Reg_IEToolBar_Stop_Str As String = "听网页停止朗读"

    '***********************************************
    '********* FormInstallingShow 
    '***********************************************
    Public FormInstallingShow_PictureBox1_Image01 As Image = My.Resources.P01Function_SC
    ''' <summary>
    ''' Each Image field is read from My.Resources once, when the module's fields are initialized.
    ''' The field keeps that one Image, shared by every form that reads it, so disposing it in one
    ''' place affects all the others.
    ''' </summary>
    Public FormInstallingShow_PictureBox1_Image02 As Image = My.Resources.P02AboutVoice_SC
    Public FormInstallingShow_Title_Str As String = "请仔细阅读下面信息"
    ''' <summary>
    ''' The fields from here through Mp3Tag_Year_String have no As clause. Module fields get no type
    ''' inference, so these are typed Object and hold a String or Boolean, which callers use
    ''' late-bound or convert.
    ''' </summary>
    Public FormInstallingShow_Msg_Text_Str = "你是否认真阅读了本窗口的信息？"
    Public FormInstallingShow_MsgTitle_Str = "正在安装"


    ''' <summary>
    ''' Tag writing starts off, and only the artist has a value; the title and year are empty
    ''' strings.
    ''' </summary>
    Public Mp3Tag_WriteTag_Boolean = False
    Public Mp3Tag_Title_String = ""
    Public Mp3Tag_Artists_String = "www.speakapp.example"
    Public Mp3Tag_Year_String = ""

    '***********************************************
    '********* DialogClass 
    '***********************************************
    Public DialogClass_Open_Encoding_Text_Str As String = "编码:" '指出这个对话框是用作打开文件的
    ''' <summary>
    ''' The open dialog and the save-as dialog use different encoding captions, and only save-as
    ''' adds a bit-rate caption.
    ''' </summary>
    Public DialogClass_SaveAs_Encoding_Text_Str As String = "文本编码:"
    Public DialogClass_SaveAs_Mp3BitRate_Text_Str As String = "Mp3 位速:"

    '***********************************************
    '********* MainForm 
    '***********************************************
    Public MainForm_PictureBoxLogoName_Image As Image = My.Resources.LogoMainFormSC
    Public MainForm_ContextMenuStripTextBox1_ToolStripMenuItem_TextBox1Font_Text_Str As String = "文本框字体"
    ''' <summary>
    ''' This prompt asks whether to continue after the Simplified Chinese language pack is not
    ''' found, so it expects a yes-or-no answer.
    ''' </summary>
    Public MainForm_LanguageUIReadFile_Msg_Str As String = "没有找到简体中文语言包，请重新下载安装听网页，继续？"

    '***********************************************
    '********* FormSelectVoice 
    '***********************************************
    Public FormSelectVoice_Msg_ListBox1_Click_001_Str As String = "Microsoft Mary (TTS5.1)"
    ''' <summary>
    ''' These two captions are full voice labels with the engine tag, in the same form as the
    ''' default label fields above.
    ''' </summary>
    Public FormSelectVoice_Msg_ListBox1_Click_002_Str As String = "Microsoft Mike (TTS5.1)"

    '***********************************************
    '********* FormSetAlarmClock 
    '***********************************************
    Public FormSetAlarmClock_TextBoxSaySentenceHour_Text_Str As String = "o'clock"

    '***********************************************
    '********* Voice Language ID Read from internet
    '***********************************************
    Public Select_Voice_by_Language_Str As String = "按照语种选择语音"
    Public Add_Voice_Str As String = "(添加语音)"
    ''' <summary>
    ''' These three fields are display captions; the language list itself is the table below.
    ''' </summary>
    Public All_Language_Str As String = "所有语言"
    '格式从微软网站复制（空格全部替换为 | 这个符号）
    '总共58个语种，每个语种分配一个LCID
    'http://msdn.microsoft.com/en-us/library/ms912047%28WinEmbedded.10%29.aspx
    '***********************************************
    '********* Voice Language
    '***********************************************
    Public AllWindowsLanguageNameID_Str(,) As String = {{"南非荷兰语", "36"},
                                                            {"阿尔巴尼亚语", "1C"},
                                                            {"阿拉伯语", "01"},
                                                            {"亚美尼亚语", "2B"},
                                                            {"阿塞拜疆语", "2C"},
                                                            {"巴斯克语", "2D"},
                                                            {"白俄罗斯语", "23"},
                                                            {"保加利亚语", "02"},
                                                            {"加泰罗尼亚语", "03"},
                                                            {"汉语", "04"},
                                                            {"克罗地亚语", "1A"},
                                                            {"捷克语", "05"},
                                                            {"丹麦语", "06"},
                                                            {"荷兰语", "13"},
                                                            {"英语", "09"},
                                                            {"爱沙尼亚语", "25"},
                                                            {"法罗语", "38"},
                                                            {"波斯语", "29"},
                                                            {"芬兰语", "0B"},
                                                            {"法语", "0C"},
                                                            {"格鲁吉亚语", "37"},
                                                            {"德语", "07"},
                                                            {"希腊语", "08"},
                                                            {"希伯来语", "0D"},
                                                            {"印地语", "39"},
                                                            {"匈牙利语", "0E"},
                                                            {"冰岛语", "0F"},
                                                            {"印度尼西亚语", "21"},
                                                            {"意大利语", "10"},
                                                            {"日语", "11"},
                                                            {"哈萨克语", "3F"},
                                                            {"孔卡尼语", "57"},
                                                            {"朝鲜语", "12"},
                                                            {"拉脱维亚语", "26"},
                                                            {"立陶宛语", "27"},
                                                            {"马其顿语", "2F"},
                                                            {"马来语", "3E"},
                                                            {"马拉地语", "4E"},
                                                            {"挪威语", "14"},
                                                            {"波兰语", "15"},
                                                            {"葡萄牙语", "16"},
                                                            {"罗马尼亚语", "18"},
                                                            {"俄语", "19"},
                                                            {"梵语", "4F"},
                                                            {"塞尔维亚语", "1A"},
                                                            {"斯洛伐克语", "1B"},
                                                            {"斯洛文尼亚语", "24"},
                                                            {"西班牙语", "0A"},
                                                            {"斯瓦希里语", "41"},
                                                            {"瑞典语", "1D"},
                                                            {"泰米尔语", "49"},
                                                            {"鞑靼语", "44"},
                                                            {"泰国语", "1E"},
                                                            {"土耳其语", "1F"},
                                                            {"乌克兰语", "22"},
                                                            {"乌尔都语", "20"},
                                                            {"乌兹别克语", "43"},
                                                            {"越南语", "2A"}}

    ''' <summary>
    ''' This label is a separate field and not a row of the table.
    ''' </summary>
    Public LanguageUnknownName_Str As String = "不确定"
    ''' <summary>
    ''' The table has 58 rows, indexes 0 to 57, so this value equals
    ''' AllWindowsLanguageNameID_Str.GetUpperBound(0). Adding or removing a row means changing this
    ''' number too, or a loop bounded by it will miss rows or run past the end. Codes are two hex
    ''' digits; for example, 英语 is "09" and 汉语 is "04". 克罗地亚语 and 塞尔维亚语 both use "1A", so a search
    ''' from code to name finds only the first of those two rows.
    ''' </summary>
    Public LanguageNameIDLastIndex_Int16 As Int16 = 57 '所有语言列表，共58种语言

End Module
