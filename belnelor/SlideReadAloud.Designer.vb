<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SlideReadAloud
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.LabelWord = New System.Windows.Forms.Label
        Me.LabelCurrentVoice = New System.Windows.Forms.Label
        Me.ButtonBegin = New System.Windows.Forms.Button
        Me.ButtonPause = New System.Windows.Forms.Button
        Me.ButtonStop = New System.Windows.Forms.Button
        Me.ButtonPrevious = New System.Windows.Forms.Button
        Me.ButtonNext = New System.Windows.Forms.Button
        Me.LabelInterval = New System.Windows.Forms.Label
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.CheckBoxRandom = New System.Windows.Forms.CheckBox
        Me.CheckBoxFullWindow = New System.Windows.Forms.CheckBox
        Me.TextBoxFileName = New System.Windows.Forms.TextBox
        Me.ButtonSelect = New System.Windows.Forms.Button
        Me.ButtonEdit = New System.Windows.Forms.Button
        Me.ButtonColor = New System.Windows.Forms.Button
        Me.ButtonFont = New System.Windows.Forms.Button
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.TimerSlide = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'LabelWord
        '
        Me.LabelWord.BackColor = System.Drawing.Color.White
        Me.LabelWord.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelWord.Font = New System.Drawing.Font("Tahoma", 36.0!)
        Me.LabelWord.Location = New System.Drawing.Point(12, 12)
        Me.LabelWord.Name = "LabelWord"
        Me.LabelWord.Size = New System.Drawing.Size(596, 200)
        Me.LabelWord.TabIndex = 0
        Me.LabelWord.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelCurrentVoice
        '
        Me.LabelCurrentVoice.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.LabelCurrentVoice.Location = New System.Drawing.Point(12, 218)
        Me.LabelCurrentVoice.Name = "LabelCurrentVoice"
        Me.LabelCurrentVoice.Size = New System.Drawing.Size(596, 22)
        Me.LabelCurrentVoice.TabIndex = 1
        Me.LabelCurrentVoice.Text = "The current voice:"
        '
        'ButtonBegin
        '
        Me.ButtonBegin.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ButtonBegin.Location = New System.Drawing.Point(12, 246)
        Me.ButtonBegin.Name = "ButtonBegin"
        Me.ButtonBegin.Size = New System.Drawing.Size(112, 34)
        Me.ButtonBegin.TabIndex = 2
        Me.ButtonBegin.Text = "(&B)Begin"
        Me.ButtonBegin.UseVisualStyleBackColor = True
        '
        'ButtonPause
        '
        Me.ButtonPause.Enabled = False
        Me.ButtonPause.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ButtonPause.Location = New System.Drawing.Point(133, 246)
        Me.ButtonPause.Name = "ButtonPause"
        Me.ButtonPause.Size = New System.Drawing.Size(112, 34)
        Me.ButtonPause.TabIndex = 3
        Me.ButtonPause.Text = "(&U)Pause"
        Me.ButtonPause.UseVisualStyleBackColor = True
        '
        'ButtonStop
        '
        Me.ButtonStop.Enabled = False
        Me.ButtonStop.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ButtonStop.Location = New System.Drawing.Point(254, 246)
        Me.ButtonStop.Name = "ButtonStop"
        Me.ButtonStop.Size = New System.Drawing.Size(112, 34)
        Me.ButtonStop.TabIndex = 4
        Me.ButtonStop.Text = "(&S)Stop"
        Me.ButtonStop.UseVisualStyleBackColor = True
        '
        'ButtonPrevious
        '
        Me.ButtonPrevious.Enabled = False
        Me.ButtonPrevious.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ButtonPrevious.Location = New System.Drawing.Point(375, 246)
        Me.ButtonPrevious.Name = "ButtonPrevious"
        Me.ButtonPrevious.Size = New System.Drawing.Size(112, 34)
        Me.ButtonPrevious.TabIndex = 5
        Me.ButtonPrevious.Text = "(&P)Previous word"
        Me.ButtonPrevious.UseVisualStyleBackColor = True
        '
        'ButtonNext
        '
        Me.ButtonNext.Enabled = False
        Me.ButtonNext.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ButtonNext.Location = New System.Drawing.Point(496, 246)
        Me.ButtonNext.Name = "ButtonNext"
        Me.ButtonNext.Size = New System.Drawing.Size(112, 34)
        Me.ButtonNext.TabIndex = 6
        Me.ButtonNext.Text = "(&N)Next word"
        Me.ButtonNext.UseVisualStyleBackColor = True
        '
        'LabelInterval
        '
        Me.LabelInterval.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.LabelInterval.Location = New System.Drawing.Point(12, 292)
        Me.LabelInterval.Name = "LabelInterval"
        Me.LabelInterval.Size = New System.Drawing.Size(233, 20)
        Me.LabelInterval.TabIndex = 7
        Me.LabelInterval.Text = "Slideshow interval: 3 Seconds"
        '
        'HScrollBar1
        '
        Me.HScrollBar1.LargeChange = 5
        Me.HScrollBar1.Location = New System.Drawing.Point(254, 292)
        Me.HScrollBar1.Maximum = 64
        Me.HScrollBar1.Minimum = 1
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(354, 20)
        Me.HScrollBar1.TabIndex = 8
        Me.HScrollBar1.Value = 3
        '
        'CheckBoxRandom
        '
        Me.CheckBoxRandom.AutoSize = True
        Me.CheckBoxRandom.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.CheckBoxRandom.Location = New System.Drawing.Point(12, 322)
        Me.CheckBoxRandom.Name = "CheckBoxRandom"
        Me.CheckBoxRandom.Size = New System.Drawing.Size(100, 20)
        Me.CheckBoxRandom.TabIndex = 9
        Me.CheckBoxRandom.Text = "(&R)Random"
        Me.CheckBoxRandom.UseVisualStyleBackColor = True
        '
        'CheckBoxFullWindow
        '
        Me.CheckBoxFullWindow.AutoSize = True
        Me.CheckBoxFullWindow.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.CheckBoxFullWindow.Location = New System.Drawing.Point(254, 322)
        Me.CheckBoxFullWindow.Name = "CheckBoxFullWindow"
        Me.CheckBoxFullWindow.Size = New System.Drawing.Size(120, 20)
        Me.CheckBoxFullWindow.TabIndex = 10
        Me.CheckBoxFullWindow.Text = "(&D)Full window"
        Me.CheckBoxFullWindow.UseVisualStyleBackColor = True
        '
        'TextBoxFileName
        '
        Me.TextBoxFileName.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.TextBoxFileName.Location = New System.Drawing.Point(12, 356)
        Me.TextBoxFileName.Name = "TextBoxFileName"
        Me.TextBoxFileName.Size = New System.Drawing.Size(354, 23)
        Me.TextBoxFileName.TabIndex = 11
        '
        'ButtonSelect
        '
        Me.ButtonSelect.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ButtonSelect.Location = New System.Drawing.Point(375, 351)
        Me.ButtonSelect.Name = "ButtonSelect"
        Me.ButtonSelect.Size = New System.Drawing.Size(112, 32)
        Me.ButtonSelect.TabIndex = 12
        Me.ButtonSelect.Text = "(&W)Select file"
        Me.ButtonSelect.UseVisualStyleBackColor = True
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ButtonEdit.Location = New System.Drawing.Point(496, 351)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(112, 32)
        Me.ButtonEdit.TabIndex = 13
        Me.ButtonEdit.Text = "(&E)Edit"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonColor
        '
        Me.ButtonColor.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ButtonColor.Location = New System.Drawing.Point(12, 392)
        Me.ButtonColor.Name = "ButtonColor"
        Me.ButtonColor.Size = New System.Drawing.Size(233, 32)
        Me.ButtonColor.TabIndex = 14
        Me.ButtonColor.Text = "(&O)Change the background color"
        Me.ButtonColor.UseVisualStyleBackColor = True
        '
        'ButtonFont
        '
        Me.ButtonFont.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ButtonFont.Location = New System.Drawing.Point(254, 392)
        Me.ButtonFont.Name = "ButtonFont"
        Me.ButtonFont.Size = New System.Drawing.Size(112, 32)
        Me.ButtonFont.TabIndex = 15
        Me.ButtonFont.Text = "(&F)Font"
        Me.ButtonFont.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ButtonClose.Location = New System.Drawing.Point(496, 392)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(112, 32)
        Me.ButtonClose.TabIndex = 16
        Me.ButtonClose.Text = "(&C)Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'TimerSlide
        '
        Me.TimerSlide.Interval = 3000
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "*.txt|*.txt|*.*|*.*"
        '
        'SlideReadAloud
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 436)
        Me.Controls.Add(Me.LabelWord)
        Me.Controls.Add(Me.LabelCurrentVoice)
        Me.Controls.Add(Me.ButtonBegin)
        Me.Controls.Add(Me.ButtonPause)
        Me.Controls.Add(Me.ButtonStop)
        Me.Controls.Add(Me.ButtonPrevious)
        Me.Controls.Add(Me.ButtonNext)
        Me.Controls.Add(Me.LabelInterval)
        Me.Controls.Add(Me.HScrollBar1)
        Me.Controls.Add(Me.CheckBoxRandom)
        Me.Controls.Add(Me.CheckBoxFullWindow)
        Me.Controls.Add(Me.TextBoxFileName)
        Me.Controls.Add(Me.ButtonSelect)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.ButtonColor)
        Me.Controls.Add(Me.ButtonFont)
        Me.Controls.Add(Me.ButtonClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "SlideReadAloud"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Slide reading aloud words"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelWord As System.Windows.Forms.Label
    Friend WithEvents LabelCurrentVoice As System.Windows.Forms.Label
    Friend WithEvents ButtonBegin As System.Windows.Forms.Button
    Friend WithEvents ButtonPause As System.Windows.Forms.Button
    Friend WithEvents ButtonStop As System.Windows.Forms.Button
    Friend WithEvents ButtonPrevious As System.Windows.Forms.Button
    Friend WithEvents ButtonNext As System.Windows.Forms.Button
    Friend WithEvents LabelInterval As System.Windows.Forms.Label
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents CheckBoxRandom As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFullWindow As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxFileName As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSelect As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonColor As System.Windows.Forms.Button
    Friend WithEvents ButtonFont As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents TimerSlide As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
