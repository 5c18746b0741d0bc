<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuForm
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

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.ButtonStop = New System.Windows.Forms.Button
        Me.ButtonTextFiles2SoundFiles = New System.Windows.Forms.Button
        Me.ButtonWav2Mp3 = New System.Windows.Forms.Button
        Me.ButtonOpen = New System.Windows.Forms.Button
        Me.ButtonHelp = New System.Windows.Forms.Button
        Me.ButtonSlideRead = New System.Windows.Forms.Button
        Me.ButtonDownLoadTTS = New System.Windows.Forms.Button
        Me.ButtonSayTime = New System.Windows.Forms.Button
        Me.ButtonForum = New System.Windows.Forms.Button
        Me.ButtonOptions = New System.Windows.Forms.Button
        Me.ButtonSpeak = New System.Windows.Forms.Button
        Me.ButtonAbout = New System.Windows.Forms.Button
        Me.ButtonSpeakFileList = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'ButtonClose
        '
        Me.ButtonClose.BackColor = System.Drawing.Color.White
        Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonClose.FlatAppearance.BorderSize = 0
        Me.ButtonClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonClose.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonClose.Location = New System.Drawing.Point(100, 252)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(150, 28)
        Me.ButtonClose.TabIndex = 15
        Me.ButtonClose.Text = "(&C)Close"
        Me.ButtonClose.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonClose.UseVisualStyleBackColor = False
        '
        'ButtonExit
        '
        Me.ButtonExit.AutoSize = True
        Me.ButtonExit.BackColor = System.Drawing.Color.White
        Me.ButtonExit.FlatAppearance.BorderSize = 0
        Me.ButtonExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonExit.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonExit.Location = New System.Drawing.Point(-2, 252)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(102, 28)
        Me.ButtonExit.TabIndex = 14
        Me.ButtonExit.Text = "(&E)Exit"
        Me.ButtonExit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonExit.UseVisualStyleBackColor = False
        '
        'ButtonStop
        '
        Me.ButtonStop.BackColor = System.Drawing.Color.White
        Me.ButtonStop.FlatAppearance.BorderSize = 0
        Me.ButtonStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonStop.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonStop.Location = New System.Drawing.Point(100, 224)
        Me.ButtonStop.Name = "ButtonStop"
        Me.ButtonStop.Size = New System.Drawing.Size(150, 28)
        Me.ButtonStop.TabIndex = 13
        Me.ButtonStop.Text = "(&S)Stop"
        Me.ButtonStop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonStop.UseVisualStyleBackColor = False
        '
        'ButtonTextFiles2SoundFiles
        '
        Me.ButtonTextFiles2SoundFiles.AutoSize = True
        Me.ButtonTextFiles2SoundFiles.BackColor = System.Drawing.Color.White
        Me.ButtonTextFiles2SoundFiles.FlatAppearance.BorderSize = 0
        Me.ButtonTextFiles2SoundFiles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonTextFiles2SoundFiles.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonTextFiles2SoundFiles.Location = New System.Drawing.Point(-2, 140)
        Me.ButtonTextFiles2SoundFiles.Name = "ButtonTextFiles2SoundFiles"
        Me.ButtonTextFiles2SoundFiles.Size = New System.Drawing.Size(258, 28)
        Me.ButtonTextFiles2SoundFiles.TabIndex = 8
        Me.ButtonTextFiles2SoundFiles.Text = "(&B)Batch convert text files to MP3s"
        Me.ButtonTextFiles2SoundFiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonTextFiles2SoundFiles.UseVisualStyleBackColor = False
        '
        'ButtonWav2Mp3
        '
        Me.ButtonWav2Mp3.BackColor = System.Drawing.Color.White
        Me.ButtonWav2Mp3.FlatAppearance.BorderSize = 0
        Me.ButtonWav2Mp3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonWav2Mp3.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonWav2Mp3.Location = New System.Drawing.Point(-2, 112)
        Me.ButtonWav2Mp3.Name = "ButtonWav2Mp3"
        Me.ButtonWav2Mp3.Size = New System.Drawing.Size(258, 28)
        Me.ButtonWav2Mp3.TabIndex = 7
        Me.ButtonWav2Mp3.Text = "(&W)Convert a wav file to mp3"
        Me.ButtonWav2Mp3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonWav2Mp3.UseVisualStyleBackColor = False
        '
        'ButtonOpen
        '
        Me.ButtonOpen.AutoSize = True
        Me.ButtonOpen.BackColor = System.Drawing.Color.White
        Me.ButtonOpen.FlatAppearance.BorderSize = 0
        Me.ButtonOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOpen.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonOpen.Location = New System.Drawing.Point(-2, 196)
        Me.ButtonOpen.Name = "ButtonOpen"
        Me.ButtonOpen.Size = New System.Drawing.Size(102, 28)
        Me.ButtonOpen.TabIndex = 10
        Me.ButtonOpen.Text = "(&O)Open"
        Me.ButtonOpen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonOpen.UseVisualStyleBackColor = False
        '
        'ButtonHelp
        '
        Me.ButtonHelp.BackColor = System.Drawing.Color.White
        Me.ButtonHelp.FlatAppearance.BorderSize = 0
        Me.ButtonHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonHelp.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonHelp.Location = New System.Drawing.Point(100, 196)
        Me.ButtonHelp.Name = "ButtonHelp"
        Me.ButtonHelp.Size = New System.Drawing.Size(150, 28)
        Me.ButtonHelp.TabIndex = 11
        Me.ButtonHelp.Text = "(&H)Help"
        Me.ButtonHelp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonHelp.UseVisualStyleBackColor = False
        '
        'ButtonSlideRead
        '
        Me.ButtonSlideRead.BackColor = System.Drawing.Color.White
        Me.ButtonSlideRead.FlatAppearance.BorderSize = 0
        Me.ButtonSlideRead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSlideRead.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonSlideRead.Location = New System.Drawing.Point(100, 86)
        Me.ButtonSlideRead.Name = "ButtonSlideRead"
        Me.ButtonSlideRead.Size = New System.Drawing.Size(150, 28)
        Me.ButtonSlideRead.TabIndex = 6
        Me.ButtonSlideRead.Text = "(&L)Slide speak words"
        Me.ButtonSlideRead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonSlideRead.UseVisualStyleBackColor = False
        '
        'ButtonDownLoadTTS
        '
        Me.ButtonDownLoadTTS.BackColor = System.Drawing.Color.White
        Me.ButtonDownLoadTTS.FlatAppearance.BorderSize = 0
        Me.ButtonDownLoadTTS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDownLoadTTS.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonDownLoadTTS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonDownLoadTTS.Location = New System.Drawing.Point(-2, 28)
        Me.ButtonDownLoadTTS.Name = "ButtonDownLoadTTS"
        Me.ButtonDownLoadTTS.Size = New System.Drawing.Size(258, 28)
        Me.ButtonDownLoadTTS.TabIndex = 2
        Me.ButtonDownLoadTTS.Text = "(&V)Download more language voices"
        Me.ButtonDownLoadTTS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonDownLoadTTS.UseVisualStyleBackColor = False
        '
        'ButtonSayTime
        '
        Me.ButtonSayTime.BackColor = System.Drawing.Color.White
        Me.ButtonSayTime.FlatAppearance.BorderSize = 0
        Me.ButtonSayTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSayTime.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonSayTime.Location = New System.Drawing.Point(100, 56)
        Me.ButtonSayTime.Name = "ButtonSayTime"
        Me.ButtonSayTime.Size = New System.Drawing.Size(150, 28)
        Me.ButtonSayTime.TabIndex = 4
        Me.ButtonSayTime.Text = "(&K)Set Alarm Clock"
        Me.ButtonSayTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonSayTime.UseVisualStyleBackColor = False
        '
        'ButtonForum
        '
        Me.ButtonForum.BackColor = System.Drawing.Color.White
        Me.ButtonForum.FlatAppearance.BorderSize = 0
        Me.ButtonForum.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonForum.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonForum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonForum.Location = New System.Drawing.Point(-2, 0)
        Me.ButtonForum.Name = "ButtonForum"
        Me.ButtonForum.Size = New System.Drawing.Size(258, 28)
        Me.ButtonForum.TabIndex = 1
        Me.ButtonForum.Text = "(&M)GalteZo message board"
        Me.ButtonForum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonForum.UseVisualStyleBackColor = False
        '
        'ButtonOptions
        '
        Me.ButtonOptions.AutoSize = True
        Me.ButtonOptions.BackColor = System.Drawing.Color.White
        Me.ButtonOptions.FlatAppearance.BorderSize = 0
        Me.ButtonOptions.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonOptions.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonOptions.Location = New System.Drawing.Point(-2, 56)
        Me.ButtonOptions.Name = "ButtonOptions"
        Me.ButtonOptions.Size = New System.Drawing.Size(102, 28)
        Me.ButtonOptions.TabIndex = 3
        Me.ButtonOptions.Text = "(&P)Options"
        Me.ButtonOptions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonOptions.UseVisualStyleBackColor = False
        '
        'ButtonSpeak
        '
        Me.ButtonSpeak.AutoSize = True
        Me.ButtonSpeak.BackColor = System.Drawing.Color.White
        Me.ButtonSpeak.FlatAppearance.BorderSize = 0
        Me.ButtonSpeak.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSpeak.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonSpeak.Location = New System.Drawing.Point(-2, 224)
        Me.ButtonSpeak.Name = "ButtonSpeak"
        Me.ButtonSpeak.Size = New System.Drawing.Size(102, 28)
        Me.ButtonSpeak.TabIndex = 12
        Me.ButtonSpeak.Text = "(&R)Speak"
        Me.ButtonSpeak.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonSpeak.UseVisualStyleBackColor = False
        '
        'ButtonAbout
        '
        Me.ButtonAbout.AutoSize = True
        Me.ButtonAbout.BackColor = System.Drawing.Color.White
        Me.ButtonAbout.FlatAppearance.BorderSize = 0
        Me.ButtonAbout.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAbout.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonAbout.Location = New System.Drawing.Point(-2, 86)
        Me.ButtonAbout.Name = "ButtonAbout"
        Me.ButtonAbout.Size = New System.Drawing.Size(102, 28)
        Me.ButtonAbout.TabIndex = 5
        Me.ButtonAbout.Text = "(&A)About"
        Me.ButtonAbout.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonAbout.UseVisualStyleBackColor = False
        '
        'ButtonSpeakFileList
        '
        Me.ButtonSpeakFileList.AutoSize = True
        Me.ButtonSpeakFileList.BackColor = System.Drawing.Color.White
        Me.ButtonSpeakFileList.FlatAppearance.BorderSize = 0
        Me.ButtonSpeakFileList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonSpeakFileList.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonSpeakFileList.Location = New System.Drawing.Point(-2, 167)
        Me.ButtonSpeakFileList.Name = "ButtonSpeakFileList"
        Me.ButtonSpeakFileList.Size = New System.Drawing.Size(258, 28)
        Me.ButtonSpeakFileList.TabIndex = 9
        Me.ButtonSpeakFileList.Text = "(&F)Speak file list"
        Me.ButtonSpeakFileList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonSpeakFileList.UseVisualStyleBackColor = False
        '
        'MenuForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.ButtonClose
        Me.ClientSize = New System.Drawing.Size(247, 281)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonSpeakFileList)
        Me.Controls.Add(Me.ButtonAbout)
        Me.Controls.Add(Me.ButtonOptions)
        Me.Controls.Add(Me.ButtonForum)
        Me.Controls.Add(Me.ButtonDownLoadTTS)
        Me.Controls.Add(Me.ButtonSayTime)
        Me.Controls.Add(Me.ButtonSlideRead)
        Me.Controls.Add(Me.ButtonTextFiles2SoundFiles)
        Me.Controls.Add(Me.ButtonWav2Mp3)
        Me.Controls.Add(Me.ButtonOpen)
        Me.Controls.Add(Me.ButtonHelp)
        Me.Controls.Add(Me.ButtonSpeak)
        Me.Controls.Add(Me.ButtonStop)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(2530, 2620)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(253, 262)
        Me.Name = "MenuForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents ButtonSpeak As System.Windows.Forms.Button
    Friend WithEvents ButtonStop As System.Windows.Forms.Button
    Friend WithEvents ButtonTextFiles2SoundFiles As System.Windows.Forms.Button
    Friend WithEvents ButtonWav2Mp3 As System.Windows.Forms.Button
    Friend WithEvents ButtonOpen As System.Windows.Forms.Button
    Friend WithEvents ButtonHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonSlideRead As System.Windows.Forms.Button
    Friend WithEvents ButtonDownLoadTTS As System.Windows.Forms.Button
    Friend WithEvents ButtonSayTime As System.Windows.Forms.Button
    Friend WithEvents ButtonForum As System.Windows.Forms.Button
    Friend WithEvents ButtonOptions As System.Windows.Forms.Button
    Friend WithEvents ButtonAbout As System.Windows.Forms.Button
    Friend WithEvents ButtonSpeakFileList As System.Windows.Forms.Button
End Class
