<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSetAlarmClock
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
        Me.components = New System.ComponentModel.Container
        Me.Label1Basic = New System.Windows.Forms.Label
        Me.CheckBoxIsSayEveryQuarter = New System.Windows.Forms.CheckBox
        Me.CheckBoxIsSayEveryHalf = New System.Windows.Forms.CheckBox
        Me.CheckBoxIsSayEveryHour = New System.Windows.Forms.CheckBox
        Me.LabelAdvanced = New System.Windows.Forms.Label
        Me.CheckBoxIsSayatIntervalsOfSomeMinutes = New System.Windows.Forms.CheckBox
        Me.NumericUpDownSayatIntervalMinutes = New System.Windows.Forms.NumericUpDown
        Me.LabelEveryMinute = New System.Windows.Forms.Label
        Me.CheckBoxIsSayatMinuteofEveryHour = New System.Windows.Forms.CheckBox
        Me.NumericUpDownSayatMinuteOfEveryHour = New System.Windows.Forms.NumericUpDown
        Me.CheckBoxIsSayatTimeEveryDay = New System.Windows.Forms.CheckBox
        Me.NumericUpDownSayatHourEveryDay = New System.Windows.Forms.NumericUpDown
        Me.LabelColon = New System.Windows.Forms.Label
        Me.NumericUpDownSayatMinuteEveryDay = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownSayatMinuteEveryDayTimes = New System.Windows.Forms.NumericUpDown
        Me.LabelTimes = New System.Windows.Forms.Label
        Me.LabelAlarmSentence = New System.Windows.Forms.Label
        Me.TextBoxSaySentence = New System.Windows.Forms.TextBox
        Me.TextBoxSaySentenceHour = New System.Windows.Forms.TextBox
        Me.TextBoxSaySentenceMinute = New System.Windows.Forms.TextBox
        Me.LabelSoundFile = New System.Windows.Forms.Label
        Me.TextBoxMusicFile = New System.Windows.Forms.TextBox
        Me.ButtonSelectBellFile = New System.Windows.Forms.Button
        Me.ButtonTest = New System.Windows.Forms.Button
        Me.ButtonSave = New System.Windows.Forms.Button
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.NumericUpDownSayatIntervalMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSayatMinuteOfEveryHour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSayatHourEveryDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSayatMinuteEveryDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownSayatMinuteEveryDayTimes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1Basic
        '
        Me.Label1Basic.AutoSize = True
        Me.Label1Basic.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1Basic.Location = New System.Drawing.Point(12, 12)
        Me.Label1Basic.Name = "Label1Basic"
        Me.Label1Basic.TabIndex = 0
        Me.Label1Basic.Text = "Basic settings"
        '
        'CheckBoxIsSayEveryQuarter
        '
        Me.CheckBoxIsSayEveryQuarter.AutoSize = True
        Me.CheckBoxIsSayEveryQuarter.Location = New System.Drawing.Point(30, 38)
        Me.CheckBoxIsSayEveryQuarter.Name = "CheckBoxIsSayEveryQuarter"
        Me.CheckBoxIsSayEveryQuarter.TabIndex = 1
        Me.CheckBoxIsSayEveryQuarter.Text = "15 minutes"
        Me.CheckBoxIsSayEveryQuarter.UseVisualStyleBackColor = True
        '
        'CheckBoxIsSayEveryHalf
        '
        Me.CheckBoxIsSayEveryHalf.AutoSize = True
        Me.CheckBoxIsSayEveryHalf.Location = New System.Drawing.Point(190, 38)
        Me.CheckBoxIsSayEveryHalf.Name = "CheckBoxIsSayEveryHalf"
        Me.CheckBoxIsSayEveryHalf.TabIndex = 2
        Me.CheckBoxIsSayEveryHalf.Text = "30 minutes"
        Me.CheckBoxIsSayEveryHalf.UseVisualStyleBackColor = True
        '
        'CheckBoxIsSayEveryHour
        '
        Me.CheckBoxIsSayEveryHour.AutoSize = True
        Me.CheckBoxIsSayEveryHour.Location = New System.Drawing.Point(350, 38)
        Me.CheckBoxIsSayEveryHour.Name = "CheckBoxIsSayEveryHour"
        Me.CheckBoxIsSayEveryHour.TabIndex = 3
        Me.CheckBoxIsSayEveryHour.Text = "60 minutes"
        Me.CheckBoxIsSayEveryHour.UseVisualStyleBackColor = True
        '
        'LabelAdvanced
        '
        Me.LabelAdvanced.AutoSize = True
        Me.LabelAdvanced.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LabelAdvanced.Location = New System.Drawing.Point(12, 76)
        Me.LabelAdvanced.Name = "LabelAdvanced"
        Me.LabelAdvanced.TabIndex = 4
        Me.LabelAdvanced.Text = "Advanced settings"
        '
        'CheckBoxIsSayatIntervalsOfSomeMinutes
        '
        Me.CheckBoxIsSayatIntervalsOfSomeMinutes.AutoSize = True
        Me.CheckBoxIsSayatIntervalsOfSomeMinutes.Location = New System.Drawing.Point(30, 104)
        Me.CheckBoxIsSayatIntervalsOfSomeMinutes.Name = "CheckBoxIsSayatIntervalsOfSomeMinutes"
        Me.CheckBoxIsSayatIntervalsOfSomeMinutes.TabIndex = 5
        Me.CheckBoxIsSayatIntervalsOfSomeMinutes.Text = "Read aloud at intervals of"
        Me.CheckBoxIsSayatIntervalsOfSomeMinutes.UseVisualStyleBackColor = True
        '
        'NumericUpDownSayatIntervalMinutes
        '
        Me.NumericUpDownSayatIntervalMinutes.Location = New System.Drawing.Point(300, 102)
        Me.NumericUpDownSayatIntervalMinutes.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.NumericUpDownSayatIntervalMinutes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownSayatIntervalMinutes.Name = "NumericUpDownSayatIntervalMinutes"
        Me.NumericUpDownSayatIntervalMinutes.Size = New System.Drawing.Size(60, 23)
        Me.NumericUpDownSayatIntervalMinutes.TabIndex = 6
        Me.NumericUpDownSayatIntervalMinutes.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'LabelEveryMinute
        '
        Me.LabelEveryMinute.AutoSize = True
        Me.LabelEveryMinute.Location = New System.Drawing.Point(366, 106)
        Me.LabelEveryMinute.Name = "LabelEveryMinute"
        Me.LabelEveryMinute.TabIndex = 7
        Me.LabelEveryMinute.Text = "minutes"
        '
        'CheckBoxIsSayatMinuteofEveryHour
        '
        Me.CheckBoxIsSayatMinuteofEveryHour.AutoSize = True
        Me.CheckBoxIsSayatMinuteofEveryHour.Location = New System.Drawing.Point(30, 136)
        Me.CheckBoxIsSayatMinuteofEveryHour.Name = "CheckBoxIsSayatMinuteofEveryHour"
        Me.CheckBoxIsSayatMinuteofEveryHour.TabIndex = 8
        Me.CheckBoxIsSayatMinuteofEveryHour.Text = "Every hour read aloud at the time"
        Me.CheckBoxIsSayatMinuteofEveryHour.UseVisualStyleBackColor = True
        '
        'NumericUpDownSayatMinuteOfEveryHour
        '
        Me.NumericUpDownSayatMinuteOfEveryHour.Location = New System.Drawing.Point(300, 134)
        Me.NumericUpDownSayatMinuteOfEveryHour.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDownSayatMinuteOfEveryHour.Name = "NumericUpDownSayatMinuteOfEveryHour"
        Me.NumericUpDownSayatMinuteOfEveryHour.Size = New System.Drawing.Size(60, 23)
        Me.NumericUpDownSayatMinuteOfEveryHour.TabIndex = 9
        '
        'CheckBoxIsSayatTimeEveryDay
        '
        Me.CheckBoxIsSayatTimeEveryDay.AutoSize = True
        Me.CheckBoxIsSayatTimeEveryDay.Location = New System.Drawing.Point(30, 168)
        Me.CheckBoxIsSayatTimeEveryDay.Name = "CheckBoxIsSayatTimeEveryDay"
        Me.CheckBoxIsSayatTimeEveryDay.TabIndex = 10
        Me.CheckBoxIsSayatTimeEveryDay.Text = "Every day read aloud at the time"
        Me.CheckBoxIsSayatTimeEveryDay.UseVisualStyleBackColor = True
        '
        'NumericUpDownSayatHourEveryDay
        '
        Me.NumericUpDownSayatHourEveryDay.Location = New System.Drawing.Point(300, 166)
        Me.NumericUpDownSayatHourEveryDay.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.NumericUpDownSayatHourEveryDay.Name = "NumericUpDownSayatHourEveryDay"
        Me.NumericUpDownSayatHourEveryDay.Size = New System.Drawing.Size(50, 23)
        Me.NumericUpDownSayatHourEveryDay.TabIndex = 11
        Me.NumericUpDownSayatHourEveryDay.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'LabelColon
        '
        Me.LabelColon.AutoSize = True
        Me.LabelColon.Location = New System.Drawing.Point(352, 170)
        Me.LabelColon.Name = "LabelColon"
        Me.LabelColon.TabIndex = 12
        Me.LabelColon.Text = ":"
        '
        'NumericUpDownSayatMinuteEveryDay
        '
        Me.NumericUpDownSayatMinuteEveryDay.Location = New System.Drawing.Point(364, 166)
        Me.NumericUpDownSayatMinuteEveryDay.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NumericUpDownSayatMinuteEveryDay.Name = "NumericUpDownSayatMinuteEveryDay"
        Me.NumericUpDownSayatMinuteEveryDay.Size = New System.Drawing.Size(50, 23)
        Me.NumericUpDownSayatMinuteEveryDay.TabIndex = 13
        '
        'NumericUpDownSayatMinuteEveryDayTimes
        '
        Me.NumericUpDownSayatMinuteEveryDayTimes.Location = New System.Drawing.Point(430, 166)
        Me.NumericUpDownSayatMinuteEveryDayTimes.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.NumericUpDownSayatMinuteEveryDayTimes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownSayatMinuteEveryDayTimes.Name = "NumericUpDownSayatMinuteEveryDayTimes"
        Me.NumericUpDownSayatMinuteEveryDayTimes.Size = New System.Drawing.Size(50, 23)
        Me.NumericUpDownSayatMinuteEveryDayTimes.TabIndex = 14
        Me.NumericUpDownSayatMinuteEveryDayTimes.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LabelTimes
        '
        Me.LabelTimes.AutoSize = True
        Me.LabelTimes.Location = New System.Drawing.Point(486, 170)
        Me.LabelTimes.Name = "LabelTimes"
        Me.LabelTimes.TabIndex = 15
        Me.LabelTimes.Text = "times"
        '
        'LabelAlarmSentence
        '
        Me.LabelAlarmSentence.AutoSize = True
        Me.LabelAlarmSentence.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LabelAlarmSentence.Location = New System.Drawing.Point(12, 208)
        Me.LabelAlarmSentence.Name = "LabelAlarmSentence"
        Me.LabelAlarmSentence.TabIndex = 16
        Me.LabelAlarmSentence.Text = "Read aloud sentence:"
        '
        'TextBoxSaySentence
        '
        Me.TextBoxSaySentence.Location = New System.Drawing.Point(30, 234)
        Me.TextBoxSaySentence.Name = "TextBoxSaySentence"
        Me.TextBoxSaySentence.Size = New System.Drawing.Size(180, 23)
        Me.TextBoxSaySentence.TabIndex = 17
        Me.TextBoxSaySentence.Text = "Time is"
        '
        'TextBoxSaySentenceHour
        '
        Me.TextBoxSaySentenceHour.Location = New System.Drawing.Point(220, 234)
        Me.TextBoxSaySentenceHour.Name = "TextBoxSaySentenceHour"
        Me.TextBoxSaySentenceHour.Size = New System.Drawing.Size(140, 23)
        Me.TextBoxSaySentenceHour.TabIndex = 18
        Me.TextBoxSaySentenceHour.Text = "o'clock"
        '
        'TextBoxSaySentenceMinute
        '
        Me.TextBoxSaySentenceMinute.Location = New System.Drawing.Point(370, 234)
        Me.TextBoxSaySentenceMinute.Name = "TextBoxSaySentenceMinute"
        Me.TextBoxSaySentenceMinute.Size = New System.Drawing.Size(140, 23)
        Me.TextBoxSaySentenceMinute.TabIndex = 19
        Me.TextBoxSaySentenceMinute.Text = "minutes"
        '
        'LabelSoundFile
        '
        Me.LabelSoundFile.AutoSize = True
        Me.LabelSoundFile.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LabelSoundFile.Location = New System.Drawing.Point(12, 272)
        Me.LabelSoundFile.Name = "LabelSoundFile"
        Me.LabelSoundFile.TabIndex = 20
        Me.LabelSoundFile.Text = "Ring:"
        '
        'TextBoxMusicFile
        '
        Me.TextBoxMusicFile.Location = New System.Drawing.Point(30, 298)
        Me.TextBoxMusicFile.Name = "TextBoxMusicFile"
        Me.TextBoxMusicFile.Size = New System.Drawing.Size(390, 23)
        Me.TextBoxMusicFile.TabIndex = 21
        '
        'ButtonSelectBellFile
        '
        Me.ButtonSelectBellFile.Location = New System.Drawing.Point(430, 295)
        Me.ButtonSelectBellFile.Name = "ButtonSelectBellFile"
        Me.ButtonSelectBellFile.Size = New System.Drawing.Size(110, 28)
        Me.ButtonSelectBellFile.TabIndex = 22
        Me.ButtonSelectBellFile.Text = "(&B)Ring file"
        Me.ButtonSelectBellFile.UseVisualStyleBackColor = True
        '
        'ButtonTest
        '
        Me.ButtonTest.Location = New System.Drawing.Point(30, 345)
        Me.ButtonTest.Name = "ButtonTest"
        Me.ButtonTest.Size = New System.Drawing.Size(170, 40)
        Me.ButtonTest.TabIndex = 23
        Me.ButtonTest.Text = "(&T)Test sentence"
        Me.ButtonTest.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(220, 345)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(170, 40)
        Me.ButtonSave.TabIndex = 24
        Me.ButtonSave.Text = "(&S)Apply all settings"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Location = New System.Drawing.Point(430, 345)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(110, 40)
        Me.ButtonClose.TabIndex = 25
        Me.ButtonClose.Text = "(&C)Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "*.wav|*.wav"
        '
        'FormSetAlarmClock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 400)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonTest)
        Me.Controls.Add(Me.ButtonSelectBellFile)
        Me.Controls.Add(Me.TextBoxMusicFile)
        Me.Controls.Add(Me.LabelSoundFile)
        Me.Controls.Add(Me.TextBoxSaySentenceMinute)
        Me.Controls.Add(Me.TextBoxSaySentenceHour)
        Me.Controls.Add(Me.TextBoxSaySentence)
        Me.Controls.Add(Me.LabelAlarmSentence)
        Me.Controls.Add(Me.LabelTimes)
        Me.Controls.Add(Me.NumericUpDownSayatMinuteEveryDayTimes)
        Me.Controls.Add(Me.NumericUpDownSayatMinuteEveryDay)
        Me.Controls.Add(Me.LabelColon)
        Me.Controls.Add(Me.NumericUpDownSayatHourEveryDay)
        Me.Controls.Add(Me.CheckBoxIsSayatTimeEveryDay)
        Me.Controls.Add(Me.NumericUpDownSayatMinuteOfEveryHour)
        Me.Controls.Add(Me.CheckBoxIsSayatMinuteofEveryHour)
        Me.Controls.Add(Me.LabelEveryMinute)
        Me.Controls.Add(Me.NumericUpDownSayatIntervalMinutes)
        Me.Controls.Add(Me.CheckBoxIsSayatIntervalsOfSomeMinutes)
        Me.Controls.Add(Me.LabelAdvanced)
        Me.Controls.Add(Me.CheckBoxIsSayEveryHour)
        Me.Controls.Add(Me.CheckBoxIsSayEveryHalf)
        Me.Controls.Add(Me.CheckBoxIsSayEveryQuarter)
        Me.Controls.Add(Me.Label1Basic)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSetAlarmClock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set Alarm Clock"
        CType(Me.NumericUpDownSayatIntervalMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSayatMinuteOfEveryHour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSayatHourEveryDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSayatMinuteEveryDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownSayatMinuteEveryDayTimes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1Basic As System.Windows.Forms.Label
    Friend WithEvents CheckBoxIsSayEveryQuarter As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxIsSayEveryHalf As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxIsSayEveryHour As System.Windows.Forms.CheckBox
    Friend WithEvents LabelAdvanced As System.Windows.Forms.Label
    Friend WithEvents CheckBoxIsSayatIntervalsOfSomeMinutes As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownSayatIntervalMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelEveryMinute As System.Windows.Forms.Label
    Friend WithEvents CheckBoxIsSayatMinuteofEveryHour As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownSayatMinuteOfEveryHour As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBoxIsSayatTimeEveryDay As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownSayatHourEveryDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelColon As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownSayatMinuteEveryDay As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownSayatMinuteEveryDayTimes As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelTimes As System.Windows.Forms.Label
    Friend WithEvents LabelAlarmSentence As System.Windows.Forms.Label
    Friend WithEvents TextBoxSaySentence As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSaySentenceHour As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSaySentenceMinute As System.Windows.Forms.TextBox
    Friend WithEvents LabelSoundFile As System.Windows.Forms.Label
    Friend WithEvents TextBoxMusicFile As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSelectBellFile As System.Windows.Forms.Button
    Friend WithEvents ButtonTest As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
