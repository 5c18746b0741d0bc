Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.PanelButtons = New System.Windows.Forms.Panel()
        Me.ButtonSelectVoice = New System.Windows.Forms.Button()
        Me.LabelSpeakFilesListFileName = New System.Windows.Forms.Label()
        Me.PictureBoxOS = New System.Windows.Forms.PictureBox()
        Me.NumericUpDownSpeakTimes = New System.Windows.Forms.NumericUpDown()
        Me.LabelTimes = New System.Windows.Forms.Label()
        Me.ComboBoxSelectVoice = New System.Windows.Forms.ComboBox()
        Me.LabelTextBoxLength = New System.Windows.Forms.Label()
        Me.ButtonOpen = New System.Windows.Forms.Button()
        Me.WebBrowserUpdate = New System.Windows.Forms.WebBrowser()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.LabelVoiceName = New System.Windows.Forms.Label()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.NumericUpDownRate = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownVolume = New System.Windows.Forms.NumericUpDown()
        Me.ButtonConvert = New System.Windows.Forms.Button()
        Me.ButtonSpeak = New System.Windows.Forms.Button()
        Me.ButtonStop = New System.Windows.Forms.Button()
        Me.LabelVolume = New System.Windows.Forms.Label()
        Me.LabelRate = New System.Windows.Forms.Label()
        Me.LabelElapsedTime = New System.Windows.Forms.Label()
        Me.PictureBoxLogo = New System.Windows.Forms.PictureBox()
        Me.ButtonStopAlarmClock = New System.Windows.Forms.Button()
        Me.LinkLabelNewVersion = New System.Windows.Forms.LinkLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ContextMenuStripTextBox1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem_Speak = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_SpeakFilesList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_SpeakParagraphCircularly = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_ConvertParagraphCircularly = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Stop = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Open = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_ConvertSelectedText = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Cut = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_SelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Clipboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_TextBox1BackColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_TextBox1Font = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.AppNotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.TimerMonitorWavFileSize = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAlarmClock = New System.Windows.Forms.Timer(Me.components)
        Me.TimerLoadMainFormSet = New System.Windows.Forms.Timer(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.TimerMonitorWavFile = New System.Windows.Forms.Timer(Me.components)
        Me.TimerTextBoxLength = New System.Windows.Forms.Timer(Me.components)
        Me.TimerIERightClick = New System.Windows.Forms.Timer(Me.components)
        Me.LabelDeclare = New System.Windows.Forms.Label()
        Me.TimerAdsShow = New System.Windows.Forms.Timer(Me.components)
        Me.WebBrowserAds = New System.Windows.Forms.WebBrowser()
        Me.WebBrowserAdsCheck = New System.Windows.Forms.WebBrowser()
        Me.TimerCheckUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.MainForm_MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MainForm_MenuStrip1_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_File_Open = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_File_Convert = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_File_ConvertSelectedText = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_File_ConvertParagraphCircularly = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.MainForm_MenuStrip1_File_TextFiles2SoundFiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_File_Wav2Mp3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.MainForm_MenuStrip1_File_SaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.MainForm_MenuStrip1_File_Cut = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_File_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_File_Paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_File_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_File_SelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.MainForm_MenuStrip1_File_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_SelectVoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_SelectVoice_SelectVoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_SelectVoice_DownLoadTTS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Speak = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Speak_Speak = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Speak_Stop = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Speak_SpeakParagraphCircularly = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Speak_SpeakFilesList = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Speak_SlideSpeakWords = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Settings = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Settings_MonitorClipboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Settings_ShutDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Settings_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Settings_AutoStart = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MainForm_MenuStrip1_Settings_TextBox1BackColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Settings_TextBox1Font = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Settings_Options = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.MainForm_MenuStrip1_Settings_SetAlarmClock = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Bulgarian = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_ChineseSimplified = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_ChineseTraditional = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Croatian = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Czech = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Danish = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Dutch = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_English = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Filipino = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Finnish = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_French = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_German = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Greek = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Indonesian = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Italian = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Japanese = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Korean = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Latvian = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Lithuanian = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Norwegian = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Polish = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Portuguese = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Romanian = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Russian = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Slovak = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Slovenian = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Spanish = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Swedish = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_LanguageUI_Ukrainian = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Help_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Help_HelpOnline = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Help_Forum = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Help_Website = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Help_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainForm_MenuStrip1_Buy = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PanelButtons.SuspendLayout()
        CType(Me.PictureBoxOS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSpeakTimes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripTextBox1.SuspendLayout()
        Me.MainForm_MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelButtons
        '
        Me.PanelButtons.BackColor = System.Drawing.Color.Transparent
        Me.PanelButtons.Controls.Add(Me.ButtonSelectVoice)
        Me.PanelButtons.Controls.Add(Me.LabelSpeakFilesListFileName)
        Me.PanelButtons.Controls.Add(Me.PictureBoxOS)
        Me.PanelButtons.Controls.Add(Me.NumericUpDownSpeakTimes)
        Me.PanelButtons.Controls.Add(Me.LabelTimes)
        Me.PanelButtons.Controls.Add(Me.ComboBoxSelectVoice)
        Me.PanelButtons.Controls.Add(Me.LabelTextBoxLength)
        Me.PanelButtons.Controls.Add(Me.ButtonOpen)
        Me.PanelButtons.Controls.Add(Me.WebBrowserUpdate)
        Me.PanelButtons.Controls.Add(Me.ProgressBar)
        Me.PanelButtons.Controls.Add(Me.LabelVoiceName)
        Me.PanelButtons.Controls.Add(Me.HScrollBar1)
        Me.PanelButtons.Controls.Add(Me.NumericUpDownRate)
        Me.PanelButtons.Controls.Add(Me.NumericUpDownVolume)
        Me.PanelButtons.Controls.Add(Me.ButtonConvert)
        Me.PanelButtons.Controls.Add(Me.ButtonSpeak)
        Me.PanelButtons.Controls.Add(Me.ButtonStop)
        Me.PanelButtons.Controls.Add(Me.LabelVolume)
        Me.PanelButtons.Controls.Add(Me.LabelRate)
        Me.PanelButtons.Controls.Add(Me.LabelElapsedTime)
        Me.PanelButtons.Controls.Add(Me.LinkLabelNewVersion)
        Me.PanelButtons.Controls.Add(Me.PictureBoxLogo)
        Me.PanelButtons.Controls.Add(Me.ButtonStopAlarmClock)
        Me.PanelButtons.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanelButtons.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.PanelButtons.ForeColor = System.Drawing.Color.Black
        Me.PanelButtons.Location = New System.Drawing.Point(0, 488)
        Me.PanelButtons.Name = "PanelButtons"
        Me.PanelButtons.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PanelButtons.Size = New System.Drawing.Size(829, 116)
        Me.PanelButtons.TabIndex = 31
        '
        'ButtonSelectVoice
        '
        Me.ButtonSelectVoice.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSelectVoice.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonSelectVoice.Location = New System.Drawing.Point(282, 24)
        Me.ButtonSelectVoice.Name = "ButtonSelectVoice"
        Me.ButtonSelectVoice.Size = New System.Drawing.Size(150, 48)
        Me.ButtonSelectVoice.TabIndex = 462
        Me.ButtonSelectVoice.Text = "(&V)Select Voice"
        Me.ButtonSelectVoice.UseVisualStyleBackColor = False
        '
        'LabelSpeakFilesListFileName
        '
        Me.LabelSpeakFilesListFileName.AutoSize = True
        Me.LabelSpeakFilesListFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSpeakFilesListFileName.Location = New System.Drawing.Point(173, 99)
        Me.LabelSpeakFilesListFileName.Name = "LabelSpeakFilesListFileName"
        Me.LabelSpeakFilesListFileName.Size = New System.Drawing.Size(53, 16)
        Me.LabelSpeakFilesListFileName.TabIndex = 736
        Me.LabelSpeakFilesListFileName.Text = "               "
        '
        'PictureBoxOS
        '
        Me.PictureBoxOS.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBoxOS.Image = My.Resources.Resources.LogoMainFormOS
        Me.PictureBoxOS.Location = New System.Drawing.Point(0, 72)
        Me.PictureBoxOS.Name = "PictureBoxOS"
        Me.PictureBoxOS.Size = New System.Drawing.Size(337, 24)
        Me.PictureBoxOS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOS.TabIndex = 735
        Me.PictureBoxOS.TabStop = False
        '
        'NumericUpDownSpeakTimes
        '
        Me.NumericUpDownSpeakTimes.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NumericUpDownSpeakTimes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NumericUpDownSpeakTimes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.NumericUpDownSpeakTimes.Location = New System.Drawing.Point(530, 72)
        Me.NumericUpDownSpeakTimes.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.NumericUpDownSpeakTimes.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NumericUpDownSpeakTimes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownSpeakTimes.Name = "NumericUpDownSpeakTimes"
        Me.NumericUpDownSpeakTimes.ReadOnly = True
        Me.NumericUpDownSpeakTimes.Size = New System.Drawing.Size(40, 22)
        Me.NumericUpDownSpeakTimes.TabIndex = 4
        Me.NumericUpDownSpeakTimes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownSpeakTimes.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LabelTimes
        '
        Me.LabelTimes.BackColor = System.Drawing.Color.Transparent
        Me.LabelTimes.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelTimes.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.LabelTimes.ForeColor = System.Drawing.Color.Black
        Me.LabelTimes.Location = New System.Drawing.Point(444, 75)
        Me.LabelTimes.Name = "LabelTimes"
        Me.LabelTimes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelTimes.Size = New System.Drawing.Size(80, 18)
        Me.LabelTimes.TabIndex = 82
        Me.LabelTimes.Text = "Repeat"
        Me.LabelTimes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxSelectVoice
        '
        Me.ComboBoxSelectVoice.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ComboBoxSelectVoice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxSelectVoice.FormattingEnabled = True
        Me.ComboBoxSelectVoice.Location = New System.Drawing.Point(540, 1)
        Me.ComboBoxSelectVoice.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ComboBoxSelectVoice.Name = "ComboBoxSelectVoice"
        Me.ComboBoxSelectVoice.Size = New System.Drawing.Size(21, 21)
        Me.ComboBoxSelectVoice.TabIndex = 6
        '
        'LabelTextBoxLength
        '
        Me.LabelTextBoxLength.BackColor = System.Drawing.Color.Transparent
        Me.LabelTextBoxLength.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTextBoxLength.Location = New System.Drawing.Point(560, 5)
        Me.LabelTextBoxLength.Name = "LabelTextBoxLength"
        Me.LabelTextBoxLength.Size = New System.Drawing.Size(115, 17)
        Me.LabelTextBoxLength.TabIndex = 81
        Me.LabelTextBoxLength.Text = "L:1234567890"
        Me.LabelTextBoxLength.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButtonOpen
        '
        Me.ButtonOpen.BackColor = System.Drawing.Color.Transparent
        Me.ButtonOpen.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonOpen.Location = New System.Drawing.Point(176, 25)
        Me.ButtonOpen.Name = "ButtonOpen"
        Me.ButtonOpen.Size = New System.Drawing.Size(100, 48)
        Me.ButtonOpen.TabIndex = 9
        Me.ButtonOpen.Text = "(&O)Open"
        Me.ButtonOpen.UseVisualStyleBackColor = False
        '
        'WebBrowserUpdate
        '
        Me.WebBrowserUpdate.Location = New System.Drawing.Point(777, 75)
        Me.WebBrowserUpdate.MinimumSize = New System.Drawing.Size(20, 22)
        Me.WebBrowserUpdate.Name = "WebBrowserUpdate"
        Me.WebBrowserUpdate.ScrollBarsEnabled = False
        Me.WebBrowserUpdate.Size = New System.Drawing.Size(38, 41)
        Me.WebBrowserUpdate.TabIndex = 82
        Me.WebBrowserUpdate.TabStop = False
        Me.WebBrowserUpdate.Url = New System.Uri("", System.UriKind.Relative)
        Me.WebBrowserUpdate.Visible = False
        '
        'ProgressBar
        '
        Me.ProgressBar.ForeColor = System.Drawing.Color.Lime
        Me.ProgressBar.Location = New System.Drawing.Point(672, 72)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(153, 13)
        Me.ProgressBar.TabIndex = 76
        '
        'LabelVoiceName
        '
        Me.LabelVoiceName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelVoiceName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelVoiceName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.LabelVoiceName.Location = New System.Drawing.Point(176, 0)
        Me.LabelVoiceName.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelVoiceName.Name = "LabelVoiceName"
        Me.LabelVoiceName.Size = New System.Drawing.Size(364, 23)
        Me.LabelVoiceName.TabIndex = 101
        Me.LabelVoiceName.Text = "Load Voice Names"
        Me.LabelVoiceName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Location = New System.Drawing.Point(682, 4)
        Me.HScrollBar1.Maximum = 123456
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(143, 16)
        Me.HScrollBar1.TabIndex = 730
        '
        'NumericUpDownRate
        '
        Me.NumericUpDownRate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NumericUpDownRate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NumericUpDownRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.NumericUpDownRate.Location = New System.Drawing.Point(624, 72)
        Me.NumericUpDownRate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.NumericUpDownRate.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownRate.Name = "NumericUpDownRate"
        Me.NumericUpDownRate.ReadOnly = True
        Me.NumericUpDownRate.Size = New System.Drawing.Size(42, 22)
        Me.NumericUpDownRate.TabIndex = 5
        Me.NumericUpDownRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownRate.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'NumericUpDownVolume
        '
        Me.NumericUpDownVolume.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NumericUpDownVolume.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NumericUpDownVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.NumericUpDownVolume.Location = New System.Drawing.Point(392, 72)
        Me.NumericUpDownVolume.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.NumericUpDownVolume.Name = "NumericUpDownVolume"
        Me.NumericUpDownVolume.ReadOnly = True
        Me.NumericUpDownVolume.Size = New System.Drawing.Size(46, 22)
        Me.NumericUpDownVolume.TabIndex = 3
        Me.NumericUpDownVolume.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDownVolume.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'ButtonConvert
        '
        Me.ButtonConvert.BackColor = System.Drawing.Color.Transparent
        Me.ButtonConvert.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonConvert.Location = New System.Drawing.Point(700, 25)
        Me.ButtonConvert.Name = "ButtonConvert"
        Me.ButtonConvert.Size = New System.Drawing.Size(118, 48)
        Me.ButtonConvert.TabIndex = 10
        Me.ButtonConvert.Text = "(&C)Convert"
        Me.ButtonConvert.UseVisualStyleBackColor = False
        '
        'ButtonSpeak
        '
        Me.ButtonSpeak.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSpeak.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonSpeak.Location = New System.Drawing.Point(438, 25)
        Me.ButtonSpeak.Name = "ButtonSpeak"
        Me.ButtonSpeak.Size = New System.Drawing.Size(150, 48)
        Me.ButtonSpeak.TabIndex = 7
        Me.ButtonSpeak.Text = "(&R)Read aloud"
        Me.ButtonSpeak.UseVisualStyleBackColor = False
        '
        'ButtonStop
        '
        Me.ButtonStop.BackColor = System.Drawing.Color.Transparent
        Me.ButtonStop.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonStop.Location = New System.Drawing.Point(594, 24)
        Me.ButtonStop.Name = "ButtonStop"
        Me.ButtonStop.Size = New System.Drawing.Size(100, 48)
        Me.ButtonStop.TabIndex = 8
        Me.ButtonStop.Text = "(&S)Stop"
        Me.ButtonStop.UseVisualStyleBackColor = False
        '
        'LabelVolume
        '
        Me.LabelVolume.BackColor = System.Drawing.Color.Transparent
        Me.LabelVolume.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.LabelVolume.ForeColor = System.Drawing.Color.Black
        Me.LabelVolume.Location = New System.Drawing.Point(340, 75)
        Me.LabelVolume.Name = "LabelVolume"
        Me.LabelVolume.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelVolume.Size = New System.Drawing.Size(50, 18)
        Me.LabelVolume.TabIndex = 22
        Me.LabelVolume.Text = "Vol"
        Me.LabelVolume.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelRate
        '
        Me.LabelRate.BackColor = System.Drawing.Color.Transparent
        Me.LabelRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.LabelRate.ForeColor = System.Drawing.Color.Black
        Me.LabelRate.Location = New System.Drawing.Point(572, 75)
        Me.LabelRate.Name = "LabelRate"
        Me.LabelRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelRate.Size = New System.Drawing.Size(50, 18)
        Me.LabelRate.TabIndex = 21
        Me.LabelRate.Text = "Speed"
        Me.LabelRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelElapsedTime
        '
        Me.LabelElapsedTime.BackColor = System.Drawing.Color.Transparent
        Me.LabelElapsedTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelElapsedTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelElapsedTime.ForeColor = System.Drawing.Color.Black
        Me.LabelElapsedTime.Location = New System.Drawing.Point(703, 83)
        Me.LabelElapsedTime.Name = "LabelElapsedTime"
        Me.LabelElapsedTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelElapsedTime.Size = New System.Drawing.Size(112, 16)
        Me.LabelElapsedTime.TabIndex = 16
        Me.LabelElapsedTime.Text = "00:00:00"
        Me.LabelElapsedTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxLogo
        '
        Me.PictureBoxLogo.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxLogo.ErrorImage = My.Resources.Resources.LogoMainFormEN
        Me.PictureBoxLogo.Image = My.Resources.Resources.LogoMainFormEN
        Me.PictureBoxLogo.InitialImage = My.Resources.Resources.LogoMainFormEN
        Me.PictureBoxLogo.Location = New System.Drawing.Point(0, 5)
        Me.PictureBoxLogo.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBoxLogo.Name = "PictureBoxLogo"
        Me.PictureBoxLogo.Size = New System.Drawing.Size(170, 75)
        Me.PictureBoxLogo.TabIndex = 733
        Me.PictureBoxLogo.TabStop = False
        '
        'ButtonStopAlarmClock
        '
        Me.ButtonStopAlarmClock.BackColor = System.Drawing.Color.White
        Me.ButtonStopAlarmClock.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.ButtonStopAlarmClock.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStopAlarmClock.Location = New System.Drawing.Point(560, -3)
        Me.ButtonStopAlarmClock.Name = "ButtonStopAlarmClock"
        Me.ButtonStopAlarmClock.Size = New System.Drawing.Size(120, 34)
        Me.ButtonStopAlarmClock.TabIndex = 78
        Me.ButtonStopAlarmClock.TabStop = False
        Me.ButtonStopAlarmClock.Text = "Stop Alarm Clock"
        Me.ButtonStopAlarmClock.UseVisualStyleBackColor = False
        Me.ButtonStopAlarmClock.Visible = False
        '
        'LinkLabelNewVersion
        '
        Me.LinkLabelNewVersion.ActiveLinkColor = System.Drawing.Color.Transparent
        Me.LinkLabelNewVersion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LinkLabelNewVersion.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelNewVersion.ForeColor = System.Drawing.Color.Blue
        Me.LinkLabelNewVersion.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabelNewVersion.Location = New System.Drawing.Point(0, 5)
        Me.LinkLabelNewVersion.Margin = New System.Windows.Forms.Padding(0)
        Me.LinkLabelNewVersion.Name = "LinkLabelNewVersion"
        Me.LinkLabelNewVersion.Size = New System.Drawing.Size(170, 76)
        Me.LinkLabelNewVersion.TabIndex = 734
        Me.LinkLabelNewVersion.TabStop = True
        Me.LinkLabelNewVersion.Text = "Download new version"
        Me.LinkLabelNewVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LinkLabelNewVersion.Visible = False
        Me.LinkLabelNewVersion.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Black
        Me.TextBox1.ContextMenuStrip = Me.ContextMenuStripTextBox1
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.White
        Me.TextBox1.HideSelection = False
        Me.TextBox1.Location = New System.Drawing.Point(0, 24)
        Me.TextBox1.MaxLength = 2147483647
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(478, 335)
        Me.TextBox1.TabIndex = 0
        '
        'ContextMenuStripTextBox1
        '
        Me.ContextMenuStripTextBox1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Speak, Me.ToolStripMenuItem_SpeakFilesList, Me.ToolStripMenuItem_SpeakParagraphCircularly, Me.ToolStripMenuItem_ConvertParagraphCircularly, Me.ToolStripMenuItem_Stop, Me.ToolStripMenuItem_Open, Me.ToolStripMenuItem_ConvertSelectedText, Me.ToolStripSeparator1, Me.ToolStripMenuItem_Cut, Me.ToolStripMenuItem_Copy, Me.ToolStripMenuItem_Paste, Me.ToolStripMenuItem_Delete, Me.ToolStripMenuItem_SelectAll, Me.ToolStripSeparator2, Me.ToolStripMenuItem_Help, Me.ToolStripSeparator3, Me.ToolStripMenuItem_Clipboard, Me.ToolStripMenuItem_TextBox1BackColor, Me.ToolStripMenuItem_TextBox1Font, Me.ToolStripSeparator5, Me.ToolStripMenuItem_Exit, Me.ToolStripSeparator6})
        Me.ContextMenuStripTextBox1.Name = "ContextMenuStrip1"
        Me.ContextMenuStripTextBox1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuStripTextBox1.Size = New System.Drawing.Size(227, 408)
        '
        'ToolStripMenuItem_Speak
        '
        Me.ToolStripMenuItem_Speak.Name = "ToolStripMenuItem_Speak"
        Me.ToolStripMenuItem_Speak.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem_Speak.Text = "Speak"
        '
        'ToolStripMenuItem_SpeakFilesList
        '
        Me.ToolStripMenuItem_SpeakFilesList.Name = "ToolStripMenuItem_SpeakFilesList"
        Me.ToolStripMenuItem_SpeakFilesList.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem_SpeakFilesList.Text = "Speak file list"
        '
        'ToolStripMenuItem_SpeakParagraphCircularly
        '
        Me.ToolStripMenuItem_SpeakParagraphCircularly.Name = "ToolStripMenuItem_SpeakParagraphCircularly"
        Me.ToolStripMenuItem_SpeakParagraphCircularly.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem_SpeakParagraphCircularly.Text = "Speak Paragraph Circularly"
        '
        'ToolStripMenuItem_ConvertParagraphCircularly
        '
        Me.ToolStripMenuItem_ConvertParagraphCircularly.Name = "ToolStripMenuItem_ConvertParagraphCircularly"
        Me.ToolStripMenuItem_ConvertParagraphCircularly.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem_ConvertParagraphCircularly.Text = "Convert Paragraph Circularly"
        '
        'ToolStripMenuItem_Stop
        '
        Me.ToolStripMenuItem_Stop.Name = "ToolStripMenuItem_Stop"
        Me.ToolStripMenuItem_Stop.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem_Stop.Text = "Stop"
        '
        'ToolStripMenuItem_Open
        '
        Me.ToolStripMenuItem_Open.Name = "ToolStripMenuItem_Open"
        Me.ToolStripMenuItem_Open.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem_Open.Text = "Open"
        '
        'ToolStripMenuItem_ConvertSelectedText
        '
        Me.ToolStripMenuItem_ConvertSelectedText.Name = "ToolStripMenuItem_ConvertSelectedText"
        Me.ToolStripMenuItem_ConvertSelectedText.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem_ConvertSelectedText.Text = "Convert selected text"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(223, 6)
        '
        'ToolStripMenuItem_Cut
        '
        Me.ToolStripMenuItem_Cut.Name = "ToolStripMenuItem_Cut"
        Me.ToolStripMenuItem_Cut.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem_Cut.Text = "Cut"
        '
        'ToolStripMenuItem_Copy
        '
        Me.ToolStripMenuItem_Copy.Name = "ToolStripMenuItem_Copy"
        Me.ToolStripMenuItem_Copy.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem_Copy.Text = "Copy"
        '
        'ToolStripMenuItem_Paste
        '
        Me.ToolStripMenuItem_Paste.Name = "ToolStripMenuItem_Paste"
        Me.ToolStripMenuItem_Paste.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem_Paste.Text = "Paste"
        '
        'ToolStripMenuItem_Delete
        '
        Me.ToolStripMenuItem_Delete.Name = "ToolStripMenuItem_Delete"
        Me.ToolStripMenuItem_Delete.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem_Delete.Text = "Delete"
        '
        'ToolStripMenuItem_SelectAll
        '
        Me.ToolStripMenuItem_SelectAll.Name = "ToolStripMenuItem_SelectAll"
        Me.ToolStripMenuItem_SelectAll.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem_SelectAll.Text = "Select All"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(223, 6)
        '
        'ToolStripMenuItem_Help
        '
        Me.ToolStripMenuItem_Help.Name = "ToolStripMenuItem_Help"
        Me.ToolStripMenuItem_Help.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem_Help.Text = "Help"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(223, 6)
        '
        'ToolStripMenuItem_Clipboard
        '
        Me.ToolStripMenuItem_Clipboard.Name = "ToolStripMenuItem_Clipboard"
        Me.ToolStripMenuItem_Clipboard.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem_Clipboard.Text = "Watch Clipboard"
        '
        'ToolStripMenuItem_TextBox1BackColor
        '
        Me.ToolStripMenuItem_TextBox1BackColor.Name = "ToolStripMenuItem_TextBox1BackColor"
        Me.ToolStripMenuItem_TextBox1BackColor.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem_TextBox1BackColor.Text = "TextBox Back Color"
        '
        'ToolStripMenuItem_TextBox1Font
        '
        Me.ToolStripMenuItem_TextBox1Font.Name = "ToolStripMenuItem_TextBox1Font"
        Me.ToolStripMenuItem_TextBox1Font.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem_TextBox1Font.Text = "TextBox Font"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(223, 6)
        '
        'ToolStripMenuItem_Exit
        '
        Me.ToolStripMenuItem_Exit.Name = "ToolStripMenuItem_Exit"
        Me.ToolStripMenuItem_Exit.Size = New System.Drawing.Size(226, 22)
        Me.ToolStripMenuItem_Exit.Text = "Exit"
        Me.ToolStripMenuItem_Exit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(223, 6)
        '
        'AppNotifyIcon
        '
        Me.AppNotifyIcon.Icon = CType(resources.GetObject("AppNotifyIcon.Icon"), System.Drawing.Icon)
        Me.AppNotifyIcon.Text = "GalteZo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "L-click hide/show main window" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "R-click to tray menu"
        Me.AppNotifyIcon.Visible = True
        '
        'TimerMonitorWavFileSize
        '
        Me.TimerMonitorWavFileSize.Interval = 1000
        '
        'TimerAlarmClock
        '
        Me.TimerAlarmClock.Enabled = True
        Me.TimerAlarmClock.Interval = 60000
        '
        'TimerLoadMainFormSet
        '
        Me.TimerLoadMainFormSet.Interval = 500
        '
        'TimerTextBoxLength
        '
        Me.TimerTextBoxLength.Enabled = True
        Me.TimerTextBoxLength.Interval = 1000
        '
        'TimerIERightClick
        '
        Me.TimerIERightClick.Enabled = True
        Me.TimerIERightClick.Interval = 3000
        '
        'LabelDeclare
        '
        Me.LabelDeclare.BackColor = System.Drawing.Color.Transparent
        Me.LabelDeclare.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LabelDeclare.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDeclare.ForeColor = System.Drawing.Color.Black
        Me.LabelDeclare.Location = New System.Drawing.Point(0, 338)
        Me.LabelDeclare.Name = "LabelDeclare"
        Me.LabelDeclare.Size = New System.Drawing.Size(785, 129)
        Me.LabelDeclare.TabIndex = 45
        Me.LabelDeclare.Text = "GalteZo"
        Me.LabelDeclare.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TimerAdsShow
        '
        Me.TimerAdsShow.Interval = 1000
        '
        'WebBrowserAds
        '
        Me.WebBrowserAds.Location = New System.Drawing.Point(0, 341)
        Me.WebBrowserAds.MinimumSize = New System.Drawing.Size(20, 22)
        Me.WebBrowserAds.Name = "WebBrowserAds"
        Me.WebBrowserAds.ScrollBarsEnabled = False
        Me.WebBrowserAds.Size = New System.Drawing.Size(169, 129)
        Me.WebBrowserAds.TabIndex = 460
        Me.WebBrowserAds.TabStop = False
        Me.WebBrowserAds.Url = New System.Uri("", System.UriKind.Relative)
        Me.WebBrowserAds.Visible = False
        '
        'WebBrowserAdsCheck
        '
        Me.WebBrowserAdsCheck.Location = New System.Drawing.Point(791, 382)
        Me.WebBrowserAdsCheck.MinimumSize = New System.Drawing.Size(20, 22)
        Me.WebBrowserAdsCheck.Name = "WebBrowserAdsCheck"
        Me.WebBrowserAdsCheck.ScrollBarsEnabled = False
        Me.WebBrowserAdsCheck.Size = New System.Drawing.Size(38, 41)
        Me.WebBrowserAdsCheck.TabIndex = 83
        Me.WebBrowserAdsCheck.TabStop = False
        Me.WebBrowserAdsCheck.Url = New System.Uri("", System.UriKind.Relative)
        Me.WebBrowserAdsCheck.Visible = False
        '
        'TimerCheckUpdate
        '
        Me.TimerCheckUpdate.Enabled = True
        Me.TimerCheckUpdate.Interval = 10000
        '
        'MainForm_MenuStrip1
        '
        Me.MainForm_MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainForm_MenuStrip1_File, Me.MainForm_MenuStrip1_SelectVoice, Me.MainForm_MenuStrip1_Speak, Me.MainForm_MenuStrip1_Settings, Me.MainForm_MenuStrip1_LanguageUI, Me.MainForm_MenuStrip1_Help, Me.MainForm_MenuStrip1_Buy})
        Me.MainForm_MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MainForm_MenuStrip1.Name = "MainForm_MenuStrip1"
        Me.MainForm_MenuStrip1.Size = New System.Drawing.Size(1020, 24)
        Me.MainForm_MenuStrip1.TabIndex = 461
        Me.MainForm_MenuStrip1.Text = "MenuStrip1"
        '
        'MainForm_MenuStrip1_File
        '
        Me.MainForm_MenuStrip1_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainForm_MenuStrip1_File_Open, Me.MainForm_MenuStrip1_File_Convert, Me.MainForm_MenuStrip1_File_ConvertSelectedText, Me.MainForm_MenuStrip1_File_ConvertParagraphCircularly, Me.ToolStripSeparator10, Me.MainForm_MenuStrip1_File_TextFiles2SoundFiles, Me.MainForm_MenuStrip1_File_Wav2Mp3, Me.ToolStripSeparator8, Me.MainForm_MenuStrip1_File_SaveAs, Me.ToolStripSeparator12, Me.MainForm_MenuStrip1_File_Cut, Me.MainForm_MenuStrip1_File_Copy, Me.MainForm_MenuStrip1_File_Paste, Me.MainForm_MenuStrip1_File_Delete, Me.MainForm_MenuStrip1_File_SelectAll, Me.ToolStripSeparator9, Me.MainForm_MenuStrip1_File_Exit})
        Me.MainForm_MenuStrip1_File.Name = "MainForm_MenuStrip1_File"
        Me.MainForm_MenuStrip1_File.Size = New System.Drawing.Size(37, 20)
        Me.MainForm_MenuStrip1_File.Text = "File"
        '
        'MainForm_MenuStrip1_File_Open
        '
        Me.MainForm_MenuStrip1_File_Open.Name = "MainForm_MenuStrip1_File_Open"
        Me.MainForm_MenuStrip1_File_Open.Size = New System.Drawing.Size(246, 22)
        Me.MainForm_MenuStrip1_File_Open.Text = "Open"
        '
        'MainForm_MenuStrip1_File_Convert
        '
        Me.MainForm_MenuStrip1_File_Convert.Name = "MainForm_MenuStrip1_File_Convert"
        Me.MainForm_MenuStrip1_File_Convert.Size = New System.Drawing.Size(246, 22)
        Me.MainForm_MenuStrip1_File_Convert.Text = "Convert"
        '
        'MainForm_MenuStrip1_File_ConvertSelectedText
        '
        Me.MainForm_MenuStrip1_File_ConvertSelectedText.Name = "MainForm_MenuStrip1_File_ConvertSelectedText"
        Me.MainForm_MenuStrip1_File_ConvertSelectedText.Size = New System.Drawing.Size(246, 22)
        Me.MainForm_MenuStrip1_File_ConvertSelectedText.Text = "Convert Selected Text"
        '
        'MainForm_MenuStrip1_File_ConvertParagraphCircularly
        '
        Me.MainForm_MenuStrip1_File_ConvertParagraphCircularly.Name = "MainForm_MenuStrip1_File_ConvertParagraphCircularly"
        Me.MainForm_MenuStrip1_File_ConvertParagraphCircularly.Size = New System.Drawing.Size(246, 22)
        Me.MainForm_MenuStrip1_File_ConvertParagraphCircularly.Text = "Convert Paragraph Circularly"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(243, 6)
        '
        'MainForm_MenuStrip1_File_TextFiles2SoundFiles
        '
        Me.MainForm_MenuStrip1_File_TextFiles2SoundFiles.Name = "MainForm_MenuStrip1_File_TextFiles2SoundFiles"
        Me.MainForm_MenuStrip1_File_TextFiles2SoundFiles.Size = New System.Drawing.Size(246, 22)
        Me.MainForm_MenuStrip1_File_TextFiles2SoundFiles.Text = "Batch Convert Text Files to MP3s"
        '
        'MainForm_MenuStrip1_File_Wav2Mp3
        '
        Me.MainForm_MenuStrip1_File_Wav2Mp3.Name = "MainForm_MenuStrip1_File_Wav2Mp3"
        Me.MainForm_MenuStrip1_File_Wav2Mp3.Size = New System.Drawing.Size(246, 22)
        Me.MainForm_MenuStrip1_File_Wav2Mp3.Text = "Convert A WAV File to MP3"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(243, 6)
        '
        'MainForm_MenuStrip1_File_SaveAs
        '
        Me.MainForm_MenuStrip1_File_SaveAs.Name = "MainForm_MenuStrip1_File_SaveAs"
        Me.MainForm_MenuStrip1_File_SaveAs.Size = New System.Drawing.Size(246, 22)
        Me.MainForm_MenuStrip1_File_SaveAs.Text = "Save As..."
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(243, 6)
        '
        'MainForm_MenuStrip1_File_Cut
        '
        Me.MainForm_MenuStrip1_File_Cut.Name = "MainForm_MenuStrip1_File_Cut"
        Me.MainForm_MenuStrip1_File_Cut.Size = New System.Drawing.Size(246, 22)
        Me.MainForm_MenuStrip1_File_Cut.Text = "Cut"
        '
        'MainForm_MenuStrip1_File_Copy
        '
        Me.MainForm_MenuStrip1_File_Copy.Name = "MainForm_MenuStrip1_File_Copy"
        Me.MainForm_MenuStrip1_File_Copy.Size = New System.Drawing.Size(246, 22)
        Me.MainForm_MenuStrip1_File_Copy.Text = "Copy"
        '
        'MainForm_MenuStrip1_File_Paste
        '
        Me.MainForm_MenuStrip1_File_Paste.Name = "MainForm_MenuStrip1_File_Paste"
        Me.MainForm_MenuStrip1_File_Paste.Size = New System.Drawing.Size(246, 22)
        Me.MainForm_MenuStrip1_File_Paste.Text = "Paste"
        '
        'MainForm_MenuStrip1_File_Delete
        '
        Me.MainForm_MenuStrip1_File_Delete.Name = "MainForm_MenuStrip1_File_Delete"
        Me.MainForm_MenuStrip1_File_Delete.Size = New System.Drawing.Size(246, 22)
        Me.MainForm_MenuStrip1_File_Delete.Text = "Delete"
        '
        'MainForm_MenuStrip1_File_SelectAll
        '
        Me.MainForm_MenuStrip1_File_SelectAll.Name = "MainForm_MenuStrip1_File_SelectAll"
        Me.MainForm_MenuStrip1_File_SelectAll.Size = New System.Drawing.Size(246, 22)
        Me.MainForm_MenuStrip1_File_SelectAll.Text = "Select All"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(243, 6)
        '
        'MainForm_MenuStrip1_File_Exit
        '
        Me.MainForm_MenuStrip1_File_Exit.Name = "MainForm_MenuStrip1_File_Exit"
        Me.MainForm_MenuStrip1_File_Exit.Size = New System.Drawing.Size(246, 22)
        Me.MainForm_MenuStrip1_File_Exit.Text = "Exit"
        '
        'MainForm_MenuStrip1_SelectVoice
        '
        Me.MainForm_MenuStrip1_SelectVoice.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainForm_MenuStrip1_SelectVoice_SelectVoice, Me.MainForm_MenuStrip1_SelectVoice_DownLoadTTS})
        Me.MainForm_MenuStrip1_SelectVoice.Name = "MainForm_MenuStrip1_SelectVoice"
        Me.MainForm_MenuStrip1_SelectVoice.Size = New System.Drawing.Size(82, 20)
        Me.MainForm_MenuStrip1_SelectVoice.Text = "Select Voice"
        '
        'MainForm_MenuStrip1_SelectVoice_SelectVoice
        '
        Me.MainForm_MenuStrip1_SelectVoice_SelectVoice.Name = "MainForm_MenuStrip1_SelectVoice_SelectVoice"
        Me.MainForm_MenuStrip1_SelectVoice_SelectVoice.Size = New System.Drawing.Size(211, 22)
        Me.MainForm_MenuStrip1_SelectVoice_SelectVoice.Text = "Voice selection"
        '
        'MainForm_MenuStrip1_SelectVoice_DownLoadTTS
        '
        Me.MainForm_MenuStrip1_SelectVoice_DownLoadTTS.Name = "MainForm_MenuStrip1_SelectVoice_DownLoadTTS"
        Me.MainForm_MenuStrip1_SelectVoice_DownLoadTTS.Size = New System.Drawing.Size(211, 22)
        Me.MainForm_MenuStrip1_SelectVoice_DownLoadTTS.Text = "Get more language voices"
        '
        'MainForm_MenuStrip1_Speak
        '
        Me.MainForm_MenuStrip1_Speak.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainForm_MenuStrip1_Speak_Speak, Me.MainForm_MenuStrip1_Speak_Stop, Me.MainForm_MenuStrip1_Speak_SpeakParagraphCircularly, Me.MainForm_MenuStrip1_Speak_SpeakFilesList, Me.MainForm_MenuStrip1_Speak_SlideSpeakWords})
        Me.MainForm_MenuStrip1_Speak.Name = "MainForm_MenuStrip1_Speak"
        Me.MainForm_MenuStrip1_Speak.Size = New System.Drawing.Size(78, 20)
        Me.MainForm_MenuStrip1_Speak.Text = "Read aloud"
        '
        'MainForm_MenuStrip1_Speak_Speak
        '
        Me.MainForm_MenuStrip1_Speak_Speak.Name = "MainForm_MenuStrip1_Speak_Speak"
        Me.MainForm_MenuStrip1_Speak_Speak.Size = New System.Drawing.Size(215, 22)
        Me.MainForm_MenuStrip1_Speak_Speak.Text = "Speak"
        '
        'MainForm_MenuStrip1_Speak_Stop
        '
        Me.MainForm_MenuStrip1_Speak_Stop.Name = "MainForm_MenuStrip1_Speak_Stop"
        Me.MainForm_MenuStrip1_Speak_Stop.Size = New System.Drawing.Size(215, 22)
        Me.MainForm_MenuStrip1_Speak_Stop.Text = "Stop"
        '
        'MainForm_MenuStrip1_Speak_SpeakParagraphCircularly
        '
        Me.MainForm_MenuStrip1_Speak_SpeakParagraphCircularly.Name = "MainForm_MenuStrip1_Speak_SpeakParagraphCircularly"
        Me.MainForm_MenuStrip1_Speak_SpeakParagraphCircularly.Size = New System.Drawing.Size(215, 22)
        Me.MainForm_MenuStrip1_Speak_SpeakParagraphCircularly.Text = "Speak Paragraph Circularly"
        '
        'MainForm_MenuStrip1_Speak_SpeakFilesList
        '
        Me.MainForm_MenuStrip1_Speak_SpeakFilesList.Name = "MainForm_MenuStrip1_Speak_SpeakFilesList"
        Me.MainForm_MenuStrip1_Speak_SpeakFilesList.Size = New System.Drawing.Size(215, 22)
        Me.MainForm_MenuStrip1_Speak_SpeakFilesList.Text = "Speak Files List"
        '
        'MainForm_MenuStrip1_Speak_SlideSpeakWords
        '
        Me.MainForm_MenuStrip1_Speak_SlideSpeakWords.Name = "MainForm_MenuStrip1_Speak_SlideSpeakWords"
        Me.MainForm_MenuStrip1_Speak_SlideSpeakWords.Size = New System.Drawing.Size(215, 22)
        Me.MainForm_MenuStrip1_Speak_SlideSpeakWords.Text = "Slide Speak Words"
        '
        'MainForm_MenuStrip1_Settings
        '
        Me.MainForm_MenuStrip1_Settings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainForm_MenuStrip1_Settings_MonitorClipboard, Me.MainForm_MenuStrip1_Settings_ShutDown, Me.MainForm_MenuStrip1_Settings_Exit, Me.MainForm_MenuStrip1_Settings_AutoStart, Me.ToolStripSeparator7, Me.MainForm_MenuStrip1_Settings_TextBox1BackColor, Me.MainForm_MenuStrip1_Settings_TextBox1Font, Me.MainForm_MenuStrip1_Settings_Options, Me.ToolStripSeparator13, Me.MainForm_MenuStrip1_Settings_SetAlarmClock})
        Me.MainForm_MenuStrip1_Settings.Name = "MainForm_MenuStrip1_Settings"
        Me.MainForm_MenuStrip1_Settings.Size = New System.Drawing.Size(61, 20)
        Me.MainForm_MenuStrip1_Settings.Text = "Settings"
        '
        'MainForm_MenuStrip1_Settings_MonitorClipboard
        '
        Me.MainForm_MenuStrip1_Settings_MonitorClipboard.Name = "MainForm_MenuStrip1_Settings_MonitorClipboard"
        Me.MainForm_MenuStrip1_Settings_MonitorClipboard.Size = New System.Drawing.Size(311, 22)
        Me.MainForm_MenuStrip1_Settings_MonitorClipboard.Text = "Watch Clipboard to Speak"
        '
        'MainForm_MenuStrip1_Settings_ShutDown
        '
        Me.MainForm_MenuStrip1_Settings_ShutDown.Name = "MainForm_MenuStrip1_Settings_ShutDown"
        Me.MainForm_MenuStrip1_Settings_ShutDown.Size = New System.Drawing.Size(311, 22)
        Me.MainForm_MenuStrip1_Settings_ShutDown.Text = "Shut Down Computer After Speak or Convert"
        '
        'MainForm_MenuStrip1_Settings_Exit
        '
        Me.MainForm_MenuStrip1_Settings_Exit.Name = "MainForm_MenuStrip1_Settings_Exit"
        Me.MainForm_MenuStrip1_Settings_Exit.Size = New System.Drawing.Size(311, 22)
        Me.MainForm_MenuStrip1_Settings_Exit.Text = "Exit GalteZo After Speak Immediately"
        '
        'MainForm_MenuStrip1_Settings_AutoStart
        '
        Me.MainForm_MenuStrip1_Settings_AutoStart.Name = "MainForm_MenuStrip1_Settings_AutoStart"
        Me.MainForm_MenuStrip1_Settings_AutoStart.Size = New System.Drawing.Size(311, 22)
        Me.MainForm_MenuStrip1_Settings_AutoStart.Text = "Auto Start"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(308, 6)
        '
        'MainForm_MenuStrip1_Settings_TextBox1BackColor
        '
        Me.MainForm_MenuStrip1_Settings_TextBox1BackColor.Name = "MainForm_MenuStrip1_Settings_TextBox1BackColor"
        Me.MainForm_MenuStrip1_Settings_TextBox1BackColor.Size = New System.Drawing.Size(311, 22)
        Me.MainForm_MenuStrip1_Settings_TextBox1BackColor.Text = "TextBox Back Color"
        '
        'MainForm_MenuStrip1_Settings_TextBox1Font
        '
        Me.MainForm_MenuStrip1_Settings_TextBox1Font.Name = "MainForm_MenuStrip1_Settings_TextBox1Font"
        Me.MainForm_MenuStrip1_Settings_TextBox1Font.Size = New System.Drawing.Size(311, 22)
        Me.MainForm_MenuStrip1_Settings_TextBox1Font.Text = "TextBox Font"
        '
        'MainForm_MenuStrip1_Settings_Options
        '
        Me.MainForm_MenuStrip1_Settings_Options.Name = "MainForm_MenuStrip1_Settings_Options"
        Me.MainForm_MenuStrip1_Settings_Options.Size = New System.Drawing.Size(311, 22)
        Me.MainForm_MenuStrip1_Settings_Options.Text = "Options"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(308, 6)
        '
        'MainForm_MenuStrip1_Settings_SetAlarmClock
        '
        Me.MainForm_MenuStrip1_Settings_SetAlarmClock.Name = "MainForm_MenuStrip1_Settings_SetAlarmClock"
        Me.MainForm_MenuStrip1_Settings_SetAlarmClock.Size = New System.Drawing.Size(311, 22)
        Me.MainForm_MenuStrip1_Settings_SetAlarmClock.Text = "Set Alarm Clock"
        '
        'MainForm_MenuStrip1_LanguageUI
        '
        Me.MainForm_MenuStrip1_LanguageUI.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainForm_MenuStrip1_LanguageUI_Bulgarian, Me.MainForm_MenuStrip1_LanguageUI_ChineseSimplified, Me.MainForm_MenuStrip1_LanguageUI_ChineseTraditional, Me.MainForm_MenuStrip1_LanguageUI_Croatian, Me.MainForm_MenuStrip1_LanguageUI_Czech, Me.MainForm_MenuStrip1_LanguageUI_Danish, Me.MainForm_MenuStrip1_LanguageUI_Dutch, Me.MainForm_MenuStrip1_LanguageUI_English, Me.MainForm_MenuStrip1_LanguageUI_Filipino, Me.MainForm_MenuStrip1_LanguageUI_Finnish, Me.MainForm_MenuStrip1_LanguageUI_French, Me.MainForm_MenuStrip1_LanguageUI_German, Me.MainForm_MenuStrip1_LanguageUI_Greek, Me.MainForm_MenuStrip1_LanguageUI_Indonesian, Me.MainForm_MenuStrip1_LanguageUI_Italian, Me.MainForm_MenuStrip1_LanguageUI_Japanese, Me.MainForm_MenuStrip1_LanguageUI_Korean, Me.MainForm_MenuStrip1_LanguageUI_Latvian, Me.MainForm_MenuStrip1_LanguageUI_Lithuanian, Me.MainForm_MenuStrip1_LanguageUI_Norwegian, Me.MainForm_MenuStrip1_LanguageUI_Polish, Me.MainForm_MenuStrip1_LanguageUI_Portuguese, Me.MainForm_MenuStrip1_LanguageUI_Romanian, Me.MainForm_MenuStrip1_LanguageUI_Russian, Me.MainForm_MenuStrip1_LanguageUI_Slovak, Me.MainForm_MenuStrip1_LanguageUI_Slovenian, Me.MainForm_MenuStrip1_LanguageUI_Spanish, Me.MainForm_MenuStrip1_LanguageUI_Swedish, Me.MainForm_MenuStrip1_LanguageUI_Ukrainian})
        Me.MainForm_MenuStrip1_LanguageUI.Name = "MainForm_MenuStrip1_LanguageUI"
        Me.MainForm_MenuStrip1_LanguageUI.Size = New System.Drawing.Size(71, 20)
        Me.MainForm_MenuStrip1_LanguageUI.Text = "Language"
        '
        'MainForm_MenuStrip1_LanguageUI_Bulgarian
        '
        Me.MainForm_MenuStrip1_LanguageUI_Bulgarian.Name = "MainForm_MenuStrip1_LanguageUI_Bulgarian"
        Me.MainForm_MenuStrip1_LanguageUI_Bulgarian.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Bulgarian.Text = "Bulgarian"
        '
        'MainForm_MenuStrip1_LanguageUI_ChineseSimplified
        '
        Me.MainForm_MenuStrip1_LanguageUI_ChineseSimplified.Name = "MainForm_MenuStrip1_LanguageUI_ChineseSimplified"
        Me.MainForm_MenuStrip1_LanguageUI_ChineseSimplified.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_ChineseSimplified.Text = "SChinese"
        '
        'MainForm_MenuStrip1_LanguageUI_ChineseTraditional
        '
        Me.MainForm_MenuStrip1_LanguageUI_ChineseTraditional.Name = "MainForm_MenuStrip1_LanguageUI_ChineseTraditional"
        Me.MainForm_MenuStrip1_LanguageUI_ChineseTraditional.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_ChineseTraditional.Text = "TChinese"
        '
        'MainForm_MenuStrip1_LanguageUI_Croatian
        '
        Me.MainForm_MenuStrip1_LanguageUI_Croatian.Name = "MainForm_MenuStrip1_LanguageUI_Croatian"
        Me.MainForm_MenuStrip1_LanguageUI_Croatian.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Croatian.Text = "Croatian"
        '
        'MainForm_MenuStrip1_LanguageUI_Czech
        '
        Me.MainForm_MenuStrip1_LanguageUI_Czech.Name = "MainForm_MenuStrip1_LanguageUI_Czech"
        Me.MainForm_MenuStrip1_LanguageUI_Czech.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Czech.Text = "Czech"
        '
        'MainForm_MenuStrip1_LanguageUI_Danish
        '
        Me.MainForm_MenuStrip1_LanguageUI_Danish.Name = "MainForm_MenuStrip1_LanguageUI_Danish"
        Me.MainForm_MenuStrip1_LanguageUI_Danish.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Danish.Text = "Danish"
        '
        'MainForm_MenuStrip1_LanguageUI_Dutch
        '
        Me.MainForm_MenuStrip1_LanguageUI_Dutch.Name = "MainForm_MenuStrip1_LanguageUI_Dutch"
        Me.MainForm_MenuStrip1_LanguageUI_Dutch.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Dutch.Text = "Dutch"
        '
        'MainForm_MenuStrip1_LanguageUI_English
        '
        Me.MainForm_MenuStrip1_LanguageUI_English.Name = "MainForm_MenuStrip1_LanguageUI_English"
        Me.MainForm_MenuStrip1_LanguageUI_English.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_English.Text = "English"
        '
        'MainForm_MenuStrip1_LanguageUI_Filipino
        '
        Me.MainForm_MenuStrip1_LanguageUI_Filipino.Name = "MainForm_MenuStrip1_LanguageUI_Filipino"
        Me.MainForm_MenuStrip1_LanguageUI_Filipino.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Filipino.Text = "Filipino"
        '
        'MainForm_MenuStrip1_LanguageUI_Finnish
        '
        Me.MainForm_MenuStrip1_LanguageUI_Finnish.Name = "MainForm_MenuStrip1_LanguageUI_Finnish"
        Me.MainForm_MenuStrip1_LanguageUI_Finnish.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Finnish.Text = "Finnish"
        '
        'MainForm_MenuStrip1_LanguageUI_French
        '
        Me.MainForm_MenuStrip1_LanguageUI_French.Name = "MainForm_MenuStrip1_LanguageUI_French"
        Me.MainForm_MenuStrip1_LanguageUI_French.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_French.Text = "French"
        '
        'MainForm_MenuStrip1_LanguageUI_German
        '
        Me.MainForm_MenuStrip1_LanguageUI_German.Name = "MainForm_MenuStrip1_LanguageUI_German"
        Me.MainForm_MenuStrip1_LanguageUI_German.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_German.Text = "German"
        '
        'MainForm_MenuStrip1_LanguageUI_Greek
        '
        Me.MainForm_MenuStrip1_LanguageUI_Greek.Name = "MainForm_MenuStrip1_LanguageUI_Greek"
        Me.MainForm_MenuStrip1_LanguageUI_Greek.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Greek.Text = "Greek"
        '
        'MainForm_MenuStrip1_LanguageUI_Indonesian
        '
        Me.MainForm_MenuStrip1_LanguageUI_Indonesian.Name = "MainForm_MenuStrip1_LanguageUI_Indonesian"
        Me.MainForm_MenuStrip1_LanguageUI_Indonesian.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Indonesian.Text = "Indonesian"
        '
        'MainForm_MenuStrip1_LanguageUI_Italian
        '
        Me.MainForm_MenuStrip1_LanguageUI_Italian.Name = "MainForm_MenuStrip1_LanguageUI_Italian"
        Me.MainForm_MenuStrip1_LanguageUI_Italian.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Italian.Text = "Italian"
        '
        'MainForm_MenuStrip1_LanguageUI_Japanese
        '
        Me.MainForm_MenuStrip1_LanguageUI_Japanese.Name = "MainForm_MenuStrip1_LanguageUI_Japanese"
        Me.MainForm_MenuStrip1_LanguageUI_Japanese.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Japanese.Text = "Japanese"
        '
        'MainForm_MenuStrip1_LanguageUI_Korean
        '
        Me.MainForm_MenuStrip1_LanguageUI_Korean.Name = "MainForm_MenuStrip1_LanguageUI_Korean"
        Me.MainForm_MenuStrip1_LanguageUI_Korean.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Korean.Text = "Korean"
        '
        'MainForm_MenuStrip1_LanguageUI_Latvian
        '
        Me.MainForm_MenuStrip1_LanguageUI_Latvian.Name = "MainForm_MenuStrip1_LanguageUI_Latvian"
        Me.MainForm_MenuStrip1_LanguageUI_Latvian.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Latvian.Text = "Latvian"
        '
        'MainForm_MenuStrip1_LanguageUI_Lithuanian
        '
        Me.MainForm_MenuStrip1_LanguageUI_Lithuanian.Name = "MainForm_MenuStrip1_LanguageUI_Lithuanian"
        Me.MainForm_MenuStrip1_LanguageUI_Lithuanian.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Lithuanian.Text = "Lithuanian"
        '
        'MainForm_MenuStrip1_LanguageUI_Norwegian
        '
        Me.MainForm_MenuStrip1_LanguageUI_Norwegian.Name = "MainForm_MenuStrip1_LanguageUI_Norwegian"
        Me.MainForm_MenuStrip1_LanguageUI_Norwegian.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Norwegian.Text = "Norwegian"
        '
        'MainForm_MenuStrip1_LanguageUI_Polish
        '
        Me.MainForm_MenuStrip1_LanguageUI_Polish.Name = "MainForm_MenuStrip1_LanguageUI_Polish"
        Me.MainForm_MenuStrip1_LanguageUI_Polish.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Polish.Text = "Polish"
        '
        'MainForm_MenuStrip1_LanguageUI_Portuguese
        '
        Me.MainForm_MenuStrip1_LanguageUI_Portuguese.Name = "MainForm_MenuStrip1_LanguageUI_Portuguese"
        Me.MainForm_MenuStrip1_LanguageUI_Portuguese.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Portuguese.Text = "Portuguese"
        '
        'MainForm_MenuStrip1_LanguageUI_Romanian
        '
        Me.MainForm_MenuStrip1_LanguageUI_Romanian.Name = "MainForm_MenuStrip1_LanguageUI_Romanian"
        Me.MainForm_MenuStrip1_LanguageUI_Romanian.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Romanian.Text = "Romanian"
        '
        'MainForm_MenuStrip1_LanguageUI_Russian
        '
        Me.MainForm_MenuStrip1_LanguageUI_Russian.Name = "MainForm_MenuStrip1_LanguageUI_Russian"
        Me.MainForm_MenuStrip1_LanguageUI_Russian.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Russian.Text = "Russian"
        '
        'MainForm_MenuStrip1_LanguageUI_Slovak
        '
        Me.MainForm_MenuStrip1_LanguageUI_Slovak.Name = "MainForm_MenuStrip1_LanguageUI_Slovak"
        Me.MainForm_MenuStrip1_LanguageUI_Slovak.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Slovak.Text = "Slovak"
        '
        'MainForm_MenuStrip1_LanguageUI_Slovenian
        '
        Me.MainForm_MenuStrip1_LanguageUI_Slovenian.Name = "MainForm_MenuStrip1_LanguageUI_Slovenian"
        Me.MainForm_MenuStrip1_LanguageUI_Slovenian.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Slovenian.Text = "Slovenian"
        '
        'MainForm_MenuStrip1_LanguageUI_Spanish
        '
        Me.MainForm_MenuStrip1_LanguageUI_Spanish.Name = "MainForm_MenuStrip1_LanguageUI_Spanish"
        Me.MainForm_MenuStrip1_LanguageUI_Spanish.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Spanish.Text = "Spanish"
        '
        'MainForm_MenuStrip1_LanguageUI_Swedish
        '
        Me.MainForm_MenuStrip1_LanguageUI_Swedish.Name = "MainForm_MenuStrip1_LanguageUI_Swedish"
        Me.MainForm_MenuStrip1_LanguageUI_Swedish.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Swedish.Text = "Swedish"
        '
        'MainForm_MenuStrip1_LanguageUI_Ukrainian
        '
        Me.MainForm_MenuStrip1_LanguageUI_Ukrainian.Name = "MainForm_MenuStrip1_LanguageUI_Ukrainian"
        Me.MainForm_MenuStrip1_LanguageUI_Ukrainian.Size = New System.Drawing.Size(134, 22)
        Me.MainForm_MenuStrip1_LanguageUI_Ukrainian.Text = "Ukrainian"
        '
        'MainForm_MenuStrip1_Help
        '
        Me.MainForm_MenuStrip1_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainForm_MenuStrip1_Help_Help, Me.MainForm_MenuStrip1_Help_HelpOnline, Me.MainForm_MenuStrip1_Help_Forum, Me.MainForm_MenuStrip1_Help_Website, Me.MainForm_MenuStrip1_Help_About})
        Me.MainForm_MenuStrip1_Help.Name = "MainForm_MenuStrip1_Help"
        Me.MainForm_MenuStrip1_Help.Size = New System.Drawing.Size(44, 20)
        Me.MainForm_MenuStrip1_Help.Text = "Help"
        '
        'MainForm_MenuStrip1_Help_Help
        '
        Me.MainForm_MenuStrip1_Help_Help.Name = "MainForm_MenuStrip1_Help_Help"
        Me.MainForm_MenuStrip1_Help_Help.Size = New System.Drawing.Size(137, 22)
        Me.MainForm_MenuStrip1_Help_Help.Text = "Help"
        '
        'MainForm_MenuStrip1_Help_HelpOnline
        '
        Me.MainForm_MenuStrip1_Help_HelpOnline.Name = "MainForm_MenuStrip1_Help_HelpOnline"
        Me.MainForm_MenuStrip1_Help_HelpOnline.Size = New System.Drawing.Size(137, 22)
        Me.MainForm_MenuStrip1_Help_HelpOnline.Text = "Help Online"
        '
        'MainForm_MenuStrip1_Help_Forum
        '
        Me.MainForm_MenuStrip1_Help_Forum.Name = "MainForm_MenuStrip1_Help_Forum"
        Me.MainForm_MenuStrip1_Help_Forum.Size = New System.Drawing.Size(137, 22)
        Me.MainForm_MenuStrip1_Help_Forum.Text = "Forum"
        '
        'MainForm_MenuStrip1_Help_Website
        '
        Me.MainForm_MenuStrip1_Help_Website.Name = "MainForm_MenuStrip1_Help_Website"
        Me.MainForm_MenuStrip1_Help_Website.Size = New System.Drawing.Size(137, 22)
        Me.MainForm_MenuStrip1_Help_Website.Text = "Website"
        '
        'MainForm_MenuStrip1_Help_About
        '
        Me.MainForm_MenuStrip1_Help_About.Name = "MainForm_MenuStrip1_Help_About"
        Me.MainForm_MenuStrip1_Help_About.Size = New System.Drawing.Size(137, 22)
        Me.MainForm_MenuStrip1_Help_About.Text = "About"
        '
        'MainForm_MenuStrip1_Buy
        '
        Me.MainForm_MenuStrip1_Buy.Name = "MainForm_MenuStrip1_Buy"
        Me.MainForm_MenuStrip1_Buy.Size = New System.Drawing.Size(39, 20)
        Me.MainForm_MenuStrip1_Buy.Text = "Buy"
        Me.MainForm_MenuStrip1_Buy.Visible = False
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1020, 617)
        Me.Controls.Add(Me.PanelButtons)
        Me.Controls.Add(Me.MainForm_MenuStrip1)
        Me.Controls.Add(Me.WebBrowserAds)
        Me.Controls.Add(Me.WebBrowserAdsCheck)
        Me.Controls.Add(Me.LabelDeclare)
        Me.Controls.Add(Me.TextBox1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainForm_MenuStrip1
        Me.Name = "MainForm"
        Me.Text = "GalteZo"
        Me.PanelButtons.ResumeLayout(False)
        Me.PanelButtons.PerformLayout()
        CType(Me.PictureBoxOS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSpeakTimes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripTextBox1.ResumeLayout(False)
        Me.MainForm_MenuStrip1.ResumeLayout(False)
        Me.MainForm_MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
