<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormHelp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormHelp))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBoxIconWordPerfect = New System.Windows.Forms.PictureBox()
        Me.PictureBoxIconTaskbar = New System.Windows.Forms.PictureBox()
        Me.PictureBoxIconMSWord = New System.Windows.Forms.PictureBox()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ButtonFAQ = New System.Windows.Forms.Button()
        Me.ButtonAppSite = New System.Windows.Forms.Button()
        Me.ButtonAboutVoiceQuality = New System.Windows.Forms.Button()
        Me.ButtonMSWordFAQ = New System.Windows.Forms.Button()
        Me.ButtonWordPerfectFAQ = New System.Windows.Forms.Button()
        Me.LabelOthers01 = New System.Windows.Forms.Label()
        Me.LabelNotice01 = New System.Windows.Forms.Label()
        Me.LabelWordPerfect01 = New System.Windows.Forms.Label()
        Me.LabelNotice02 = New System.Windows.Forms.Label()
        Me.LabelMSWord01 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LabelToMp301 = New System.Windows.Forms.Label()
        Me.LabelToMp302 = New System.Windows.Forms.Label()
        Me.LabelMoreLanguage01 = New System.Windows.Forms.Label()
        Me.LabelMoreLanguage02 = New System.Windows.Forms.Label()
        Me.LabelSelectVoice01 = New System.Windows.Forms.Label()
        Me.LabelSelectVoice02 = New System.Windows.Forms.Label()
        Me.ButtonSelectVoice = New System.Windows.Forms.Button()
        Me.LabelVoiceQuality01 = New System.Windows.Forms.Label()
        Me.LabelVoiceQuality02 = New System.Windows.Forms.Label()
        Me.ButtonDownLoadTTS = New System.Windows.Forms.Button()
        CType(Me.PictureBoxIconWordPerfect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxIconTaskbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxIconMSWord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBoxIconWordPerfect
        '
        Me.PictureBoxIconWordPerfect.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBoxIconWordPerfect.ErrorImage = My.Resources.Resources.toolbar
        Me.PictureBoxIconWordPerfect.Image = My.Resources.Resources.toolbar
        Me.PictureBoxIconWordPerfect.InitialImage = My.Resources.Resources.toolbar
        Me.PictureBoxIconWordPerfect.Location = New System.Drawing.Point(340, 280)
        Me.PictureBoxIconWordPerfect.Name = "PictureBoxIconWordPerfect"
        Me.PictureBoxIconWordPerfect.Size = New System.Drawing.Size(70, 21)
        Me.PictureBoxIconWordPerfect.TabIndex = 77
        Me.PictureBoxIconWordPerfect.TabStop = False
        '
        'PictureBoxIconTaskbar
        '
        Me.PictureBoxIconTaskbar.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBoxIconTaskbar.ErrorImage = My.Resources.Resources.toolbar1
        Me.PictureBoxIconTaskbar.Image = My.Resources.Resources.toolbar1
        Me.PictureBoxIconTaskbar.InitialImage = My.Resources.Resources.toolbar1
        Me.PictureBoxIconTaskbar.Location = New System.Drawing.Point(33, 334)
        Me.PictureBoxIconTaskbar.Name = "PictureBoxIconTaskbar"
        Me.PictureBoxIconTaskbar.Size = New System.Drawing.Size(22, 21)
        Me.PictureBoxIconTaskbar.TabIndex = 78
        Me.PictureBoxIconTaskbar.TabStop = False
        '
        'PictureBoxIconMSWord
        '
        Me.PictureBoxIconMSWord.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBoxIconMSWord.ErrorImage = My.Resources.Resources.toolbar
        Me.PictureBoxIconMSWord.Image = My.Resources.Resources.toolbar
        Me.PictureBoxIconMSWord.InitialImage = My.Resources.Resources.toolbar
        Me.PictureBoxIconMSWord.Location = New System.Drawing.Point(314, 245)
        Me.PictureBoxIconMSWord.Name = "PictureBoxIconMSWord"
        Me.PictureBoxIconMSWord.Size = New System.Drawing.Size(70, 21)
        Me.PictureBoxIconMSWord.TabIndex = 63
        Me.PictureBoxIconMSWord.TabStop = False
        '
        'ButtonClose
        '
        Me.ButtonClose.BackColor = System.Drawing.Color.Transparent
        Me.ButtonClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonClose.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonClose.Location = New System.Drawing.Point(571, 439)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonClose.Size = New System.Drawing.Size(131, 33)
        Me.ButtonClose.TabIndex = 9
        Me.ButtonClose.Text = "(&C)Close"
        Me.ButtonClose.UseVisualStyleBackColor = False
        '
        'ButtonFAQ
        '
        Me.ButtonFAQ.BackColor = System.Drawing.Color.White
        Me.ButtonFAQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonFAQ.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Underline)
        Me.ButtonFAQ.ForeColor = System.Drawing.Color.Blue
        Me.ButtonFAQ.Location = New System.Drawing.Point(282, 440)
        Me.ButtonFAQ.Name = "ButtonFAQ"
        Me.ButtonFAQ.Size = New System.Drawing.Size(213, 32)
        Me.ButtonFAQ.TabIndex = 7
        Me.ButtonFAQ.Text = "Help online"
        Me.ButtonFAQ.UseVisualStyleBackColor = False
        '
        'ButtonAppSite
        '
        Me.ButtonAppSite.BackColor = System.Drawing.Color.White
        Me.ButtonAppSite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAppSite.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Underline)
        Me.ButtonAppSite.ForeColor = System.Drawing.Color.Blue
        Me.ButtonAppSite.Location = New System.Drawing.Point(11, 440)
        Me.ButtonAppSite.Name = "ButtonAppSite"
        Me.ButtonAppSite.Size = New System.Drawing.Size(244, 32)
        Me.ButtonAppSite.TabIndex = 6
        Me.ButtonAppSite.Text = "Access our website"
        Me.ButtonAppSite.UseVisualStyleBackColor = False
        '
        'ButtonAboutVoiceQuality
        '
        Me.ButtonAboutVoiceQuality.BackColor = System.Drawing.Color.White
        Me.ButtonAboutVoiceQuality.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAboutVoiceQuality.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAboutVoiceQuality.ForeColor = System.Drawing.Color.Blue
        Me.ButtonAboutVoiceQuality.Location = New System.Drawing.Point(315, 70)
        Me.ButtonAboutVoiceQuality.Name = "ButtonAboutVoiceQuality"
        Me.ButtonAboutVoiceQuality.Size = New System.Drawing.Size(210, 32)
        Me.ButtonAboutVoiceQuality.TabIndex = 1
        Me.ButtonAboutVoiceQuality.Text = "Read detail online"
        Me.ButtonAboutVoiceQuality.UseVisualStyleBackColor = False
        '
        'ButtonMSWordFAQ
        '
        Me.ButtonMSWordFAQ.BackColor = System.Drawing.Color.White
        Me.ButtonMSWordFAQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMSWordFAQ.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Underline)
        Me.ButtonMSWordFAQ.ForeColor = System.Drawing.Color.Blue
        Me.ButtonMSWordFAQ.Location = New System.Drawing.Point(397, 238)
        Me.ButtonMSWordFAQ.Name = "ButtonMSWordFAQ"
        Me.ButtonMSWordFAQ.Size = New System.Drawing.Size(210, 32)
        Me.ButtonMSWordFAQ.TabIndex = 3
        Me.ButtonMSWordFAQ.Text = "Read detail online"
        Me.ButtonMSWordFAQ.UseVisualStyleBackColor = False
        '
        'ButtonWordPerfectFAQ
        '
        Me.ButtonWordPerfectFAQ.BackColor = System.Drawing.Color.White
        Me.ButtonWordPerfectFAQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonWordPerfectFAQ.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Underline)
        Me.ButtonWordPerfectFAQ.ForeColor = System.Drawing.Color.Blue
        Me.ButtonWordPerfectFAQ.Location = New System.Drawing.Point(423, 275)
        Me.ButtonWordPerfectFAQ.Name = "ButtonWordPerfectFAQ"
        Me.ButtonWordPerfectFAQ.Size = New System.Drawing.Size(210, 32)
        Me.ButtonWordPerfectFAQ.TabIndex = 4
        Me.ButtonWordPerfectFAQ.Text = "Read detail online"
        Me.ButtonWordPerfectFAQ.UseVisualStyleBackColor = False
        '
        'LabelOthers01
        '
        Me.LabelOthers01.BackColor = System.Drawing.Color.Transparent
        Me.LabelOthers01.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelOthers01.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.LabelOthers01.ForeColor = System.Drawing.Color.Black
        Me.LabelOthers01.Location = New System.Drawing.Point(12, 372)
        Me.LabelOthers01.Name = "LabelOthers01"
        Me.LabelOthers01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelOthers01.Size = New System.Drawing.Size(611, 58)
        Me.LabelOthers01.TabIndex = 53
        Me.LabelOthers01.Text = "There's a clipboard watcher inside this software. You can use it try to read alou" & _
            "d any text which you selected by ""Copy"" or ""Ctrl+C"". This function is disabled by" & _
            " default."
        '
        'LabelNotice01
        '
        Me.LabelNotice01.AutoSize = True
        Me.LabelNotice01.BackColor = System.Drawing.Color.Transparent
        Me.LabelNotice01.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelNotice01.Font = New System.Drawing.Font("Tahoma", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.LabelNotice01.ForeColor = System.Drawing.Color.Black
        Me.LabelNotice01.Location = New System.Drawing.Point(8, 313)
        Me.LabelNotice01.Name = "LabelNotice01"
        Me.LabelNotice01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelNotice01.Size = New System.Drawing.Size(62, 18)
        Me.LabelNotice01.TabIndex = 51
        Me.LabelNotice01.Text = "Notice:"
        Me.LabelNotice01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelWordPerfect01
        '
        Me.LabelWordPerfect01.AutoSize = True
        Me.LabelWordPerfect01.BackColor = System.Drawing.Color.Transparent
        Me.LabelWordPerfect01.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelWordPerfect01.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabelWordPerfect01.ForeColor = System.Drawing.Color.Black
        Me.LabelWordPerfect01.Location = New System.Drawing.Point(-3, 282)
        Me.LabelWordPerfect01.Name = "LabelWordPerfect01"
        Me.LabelWordPerfect01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelWordPerfect01.Size = New System.Drawing.Size(309, 18)
        Me.LabelWordPerfect01.TabIndex = 42
        Me.LabelWordPerfect01.Text = "How to listen to WordPerfect document?"
        Me.LabelWordPerfect01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelNotice02
        '
        Me.LabelNotice02.BackColor = System.Drawing.Color.Transparent
        Me.LabelNotice02.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelNotice02.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.LabelNotice02.ForeColor = System.Drawing.Color.Black
        Me.LabelNotice02.Location = New System.Drawing.Point(92, 313)
        Me.LabelNotice02.Name = "LabelNotice02"
        Me.LabelNotice02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelNotice02.Size = New System.Drawing.Size(635, 59)
        Me.LabelNotice02.TabIndex = 54
        Me.LabelNotice02.Text = "Look at right-bottom of screen, there is an icon. Move mouse  onto the icon, Left" & _
            "-click the icon to show or hide main interface, Right-click the icon to open the" & _
            " application menu."
        '
        'LabelMSWord01
        '
        Me.LabelMSWord01.AutoSize = True
        Me.LabelMSWord01.BackColor = System.Drawing.Color.Transparent
        Me.LabelMSWord01.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMSWord01.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabelMSWord01.ForeColor = System.Drawing.Color.Black
        Me.LabelMSWord01.Location = New System.Drawing.Point(-3, 245)
        Me.LabelMSWord01.Name = "LabelMSWord01"
        Me.LabelMSWord01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMSWord01.Size = New System.Drawing.Size(281, 18)
        Me.LabelMSWord01.TabIndex = 74
        Me.LabelMSWord01.Text = "How to listen to MS Word document?"
        Me.LabelMSWord01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Timer1
        '
        '
        'LabelToMp301
        '
        Me.LabelToMp301.AutoSize = True
        Me.LabelToMp301.BackColor = System.Drawing.Color.Transparent
        Me.LabelToMp301.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelToMp301.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabelToMp301.ForeColor = System.Drawing.Color.Black
        Me.LabelToMp301.Location = New System.Drawing.Point(-3, 183)
        Me.LabelToMp301.Name = "LabelToMp301"
        Me.LabelToMp301.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelToMp301.Size = New System.Drawing.Size(319, 18)
        Me.LabelToMp301.TabIndex = 84
        Me.LabelToMp301.Text = "How batch convert text files to mp3 files?"
        Me.LabelToMp301.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelToMp302
        '
        Me.LabelToMp302.AutoSize = True
        Me.LabelToMp302.BackColor = System.Drawing.Color.Transparent
        Me.LabelToMp302.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelToMp302.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.LabelToMp302.ForeColor = System.Drawing.Color.Black
        Me.LabelToMp302.Location = New System.Drawing.Point(32, 211)
        Me.LabelToMp302.Name = "LabelToMp302"
        Me.LabelToMp302.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelToMp302.Size = New System.Drawing.Size(472, 18)
        Me.LabelToMp302.TabIndex = 85
        Me.LabelToMp302.Text = "On Main Menu, click ""File""，choose ""Batch Convert Text Files to MP3s"""
        '
        'LabelMoreLanguage01
        '
        Me.LabelMoreLanguage01.AutoSize = True
        Me.LabelMoreLanguage01.BackColor = System.Drawing.Color.Transparent
        Me.LabelMoreLanguage01.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMoreLanguage01.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabelMoreLanguage01.ForeColor = System.Drawing.Color.Black
        Me.LabelMoreLanguage01.Location = New System.Drawing.Point(0, 116)
        Me.LabelMoreLanguage01.Name = "LabelMoreLanguage01"
        Me.LabelMoreLanguage01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMoreLanguage01.Size = New System.Drawing.Size(252, 18)
        Me.LabelMoreLanguage01.TabIndex = 90
        Me.LabelMoreLanguage01.Text = "How to listen to more Language?"
        Me.LabelMoreLanguage01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelMoreLanguage02
        '
        Me.LabelMoreLanguage02.AutoSize = True
        Me.LabelMoreLanguage02.BackColor = System.Drawing.Color.Transparent
        Me.LabelMoreLanguage02.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelMoreLanguage02.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.LabelMoreLanguage02.ForeColor = System.Drawing.Color.Black
        Me.LabelMoreLanguage02.Location = New System.Drawing.Point(30, 145)
        Me.LabelMoreLanguage02.Name = "LabelMoreLanguage02"
        Me.LabelMoreLanguage02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelMoreLanguage02.Size = New System.Drawing.Size(333, 18)
        Me.LabelMoreLanguage02.TabIndex = 91
        Me.LabelMoreLanguage02.Text = "Install the appropriate language voice on your PC."
        '
        'LabelSelectVoice01
        '
        Me.LabelSelectVoice01.AutoSize = True
        Me.LabelSelectVoice01.BackColor = System.Drawing.Color.Transparent
        Me.LabelSelectVoice01.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelSelectVoice01.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabelSelectVoice01.ForeColor = System.Drawing.Color.Black
        Me.LabelSelectVoice01.Location = New System.Drawing.Point(0, 10)
        Me.LabelSelectVoice01.Name = "LabelSelectVoice01"
        Me.LabelSelectVoice01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelSelectVoice01.Size = New System.Drawing.Size(162, 18)
        Me.LabelSelectVoice01.TabIndex = 92
        Me.LabelSelectVoice01.Text = "How to select voice?"
        Me.LabelSelectVoice01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelSelectVoice02
        '
        Me.LabelSelectVoice02.AutoSize = True
        Me.LabelSelectVoice02.BackColor = System.Drawing.Color.Transparent
        Me.LabelSelectVoice02.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelSelectVoice02.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.LabelSelectVoice02.ForeColor = System.Drawing.Color.Black
        Me.LabelSelectVoice02.Location = New System.Drawing.Point(30, 34)
        Me.LabelSelectVoice02.Name = "LabelSelectVoice02"
        Me.LabelSelectVoice02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelSelectVoice02.Size = New System.Drawing.Size(347, 18)
        Me.LabelSelectVoice02.TabIndex = 93
        Me.LabelSelectVoice02.Text = "On menu, click ""Select Voice"", choice ""Select Voice""."
        '
        'ButtonSelectVoice
        '
        Me.ButtonSelectVoice.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSelectVoice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSelectVoice.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonSelectVoice.Location = New System.Drawing.Point(423, 26)
        Me.ButtonSelectVoice.Name = "ButtonSelectVoice"
        Me.ButtonSelectVoice.Size = New System.Drawing.Size(154, 32)
        Me.ButtonSelectVoice.TabIndex = 0
        Me.ButtonSelectVoice.Text = "(&S)Select Voice"
        Me.ButtonSelectVoice.UseVisualStyleBackColor = False
        '
        'LabelVoiceQuality01
        '
        Me.LabelVoiceQuality01.AutoSize = True
        Me.LabelVoiceQuality01.BackColor = System.Drawing.Color.Transparent
        Me.LabelVoiceQuality01.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelVoiceQuality01.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabelVoiceQuality01.ForeColor = System.Drawing.Color.Black
        Me.LabelVoiceQuality01.Location = New System.Drawing.Point(0, 77)
        Me.LabelVoiceQuality01.Name = "LabelVoiceQuality01"
        Me.LabelVoiceQuality01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelVoiceQuality01.Size = New System.Drawing.Size(155, 18)
        Me.LabelVoiceQuality01.TabIndex = 95
        Me.LabelVoiceQuality01.Text = "About Voice Quality"
        Me.LabelVoiceQuality01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelVoiceQuality02
        '
        Me.LabelVoiceQuality02.AutoSize = True
        Me.LabelVoiceQuality02.BackColor = System.Drawing.Color.Transparent
        Me.LabelVoiceQuality02.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelVoiceQuality02.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.LabelVoiceQuality02.ForeColor = System.Drawing.Color.Black
        Me.LabelVoiceQuality02.Location = New System.Drawing.Point(177, 77)
        Me.LabelVoiceQuality02.Name = "LabelVoiceQuality02"
        Me.LabelVoiceQuality02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelVoiceQuality02.Size = New System.Drawing.Size(91, 18)
        Me.LabelVoiceQuality02.TabIndex = 96
        Me.LabelVoiceQuality02.Text = "Voice Quality"
        '
        'ButtonDownLoadTTS
        '
        Me.ButtonDownLoadTTS.BackColor = System.Drawing.Color.White
        Me.ButtonDownLoadTTS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDownLoadTTS.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDownLoadTTS.ForeColor = System.Drawing.Color.Blue
        Me.ButtonDownLoadTTS.Location = New System.Drawing.Point(397, 138)
        Me.ButtonDownLoadTTS.Name = "ButtonDownLoadTTS"
        Me.ButtonDownLoadTTS.Size = New System.Drawing.Size(294, 32)
        Me.ButtonDownLoadTTS.TabIndex = 2
        Me.ButtonDownLoadTTS.Text = "Click here to download"
        Me.ButtonDownLoadTTS.UseVisualStyleBackColor = False
        '
        'FormHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(784, 481)
        Me.Controls.Add(Me.ButtonDownLoadTTS)
        Me.Controls.Add(Me.LabelVoiceQuality02)
        Me.Controls.Add(Me.LabelVoiceQuality01)
        Me.Controls.Add(Me.ButtonSelectVoice)
        Me.Controls.Add(Me.LabelSelectVoice02)
        Me.Controls.Add(Me.LabelSelectVoice01)
        Me.Controls.Add(Me.LabelMoreLanguage02)
        Me.Controls.Add(Me.LabelMoreLanguage01)
        Me.Controls.Add(Me.ButtonWordPerfectFAQ)
        Me.Controls.Add(Me.ButtonMSWordFAQ)
        Me.Controls.Add(Me.ButtonAboutVoiceQuality)
        Me.Controls.Add(Me.ButtonAppSite)
        Me.Controls.Add(Me.ButtonFAQ)
        Me.Controls.Add(Me.LabelToMp302)
        Me.Controls.Add(Me.LabelToMp301)
        Me.Controls.Add(Me.PictureBoxIconTaskbar)
        Me.Controls.Add(Me.PictureBoxIconWordPerfect)
        Me.Controls.Add(Me.LabelMSWord01)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.PictureBoxIconMSWord)
        Me.Controls.Add(Me.LabelOthers01)
        Me.Controls.Add(Me.LabelNotice01)
        Me.Controls.Add(Me.LabelWordPerfect01)
        Me.Controls.Add(Me.LabelNotice02)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(800, 517)
        Me.MinimumSize = New System.Drawing.Size(746, 517)
        Me.Name = "FormHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Help"
        CType(Me.PictureBoxIconWordPerfect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxIconTaskbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxIconMSWord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents PictureBoxIconMSWord As System.Windows.Forms.PictureBox
    Public WithEvents LabelOthers01 As System.Windows.Forms.Label
    Public WithEvents LabelNotice01 As System.Windows.Forms.Label
    Public WithEvents LabelWordPerfect01 As System.Windows.Forms.Label
    Public WithEvents LabelNotice02 As System.Windows.Forms.Label
    Public WithEvents ButtonClose As System.Windows.Forms.Button
    Public WithEvents LabelMSWord01 As System.Windows.Forms.Label
    Public WithEvents PictureBoxIconWordPerfect As System.Windows.Forms.PictureBox
    Public WithEvents PictureBoxIconTaskbar As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents LabelToMp301 As System.Windows.Forms.Label
    Public WithEvents LabelToMp302 As System.Windows.Forms.Label
    Friend WithEvents ButtonFAQ As System.Windows.Forms.Button
    Friend WithEvents ButtonAppSite As System.Windows.Forms.Button
    Friend WithEvents ButtonAboutVoiceQuality As System.Windows.Forms.Button
    Friend WithEvents ButtonMSWordFAQ As System.Windows.Forms.Button
    Friend WithEvents ButtonWordPerfectFAQ As System.Windows.Forms.Button
    Public WithEvents LabelMoreLanguage01 As System.Windows.Forms.Label
    Public WithEvents LabelMoreLanguage02 As System.Windows.Forms.Label
    Public WithEvents LabelSelectVoice01 As System.Windows.Forms.Label
    Public WithEvents LabelSelectVoice02 As System.Windows.Forms.Label
    Friend WithEvents ButtonSelectVoice As System.Windows.Forms.Button
    Public WithEvents LabelVoiceQuality01 As System.Windows.Forms.Label
    Public WithEvents LabelVoiceQuality02 As System.Windows.Forms.Label
    Friend WithEvents ButtonDownLoadTTS As System.Windows.Forms.Button
End Class
