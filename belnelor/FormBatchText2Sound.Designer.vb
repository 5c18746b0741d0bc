<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBatchText2Sound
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
        Me.FrameInputFolder = New System.Windows.Forms.GroupBox
        Me.LabelInputFolder = New System.Windows.Forms.Label
        Me.ButtonSelectInputFolder = New System.Windows.Forms.Button
        Me.LabelSelectTextFile = New System.Windows.Forms.Label
        Me.ListBoxTextFiles = New System.Windows.Forms.ListBox
        Me.CheckBoxAllTextFile = New System.Windows.Forms.CheckBox
        Me.LabelSelectTextEncodingType = New System.Windows.Forms.Label
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.FrameOutFolder = New System.Windows.Forms.GroupBox
        Me.TextBoxOutputFolder = New System.Windows.Forms.TextBox
        Me.ButtonSelectFolder = New System.Windows.Forms.Button
        Me.FrameConversion = New System.Windows.Forms.GroupBox
        Me.ButtonToMP3 = New System.Windows.Forms.Button
        Me.ButtonToWAV = New System.Windows.Forms.Button
        Me.ButtonStopConvert = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.LabelProgress = New System.Windows.Forms.Label
        Me.LabelFailedFiles = New System.Windows.Forms.Label
        Me.ListBoxFailedFiles = New System.Windows.Forms.ListBox
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.FrameInputFolder.SuspendLayout()
        Me.FrameOutFolder.SuspendLayout()
        Me.FrameConversion.SuspendLayout()
        Me.SuspendLayout()
        'FrameInputFolder
        Me.FrameInputFolder.Controls.Add(Me.LabelInputFolder)
        Me.FrameInputFolder.Controls.Add(Me.ButtonSelectInputFolder)
        Me.FrameInputFolder.Controls.Add(Me.LabelSelectTextFile)
        Me.FrameInputFolder.Controls.Add(Me.ListBoxTextFiles)
        Me.FrameInputFolder.Controls.Add(Me.CheckBoxAllTextFile)
        Me.FrameInputFolder.Controls.Add(Me.LabelSelectTextEncodingType)
        Me.FrameInputFolder.Controls.Add(Me.RadioButton1)
        Me.FrameInputFolder.Controls.Add(Me.RadioButton2)
        Me.FrameInputFolder.Controls.Add(Me.RadioButton3)
        Me.FrameInputFolder.Controls.Add(Me.RadioButton4)
        Me.FrameInputFolder.Location = New System.Drawing.Point(8, 8)
        Me.FrameInputFolder.Name = "FrameInputFolder"
        Me.FrameInputFolder.Size = New System.Drawing.Size(400, 440)
        Me.FrameInputFolder.TabIndex = 0
        Me.FrameInputFolder.TabStop = False
        Me.FrameInputFolder.Text = "Please select the text files to convert"
        'LabelInputFolder
        Me.LabelInputFolder.AutoEllipsis = True
        Me.LabelInputFolder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelInputFolder.Location = New System.Drawing.Point(8, 24)
        Me.LabelInputFolder.Name = "LabelInputFolder"
        Me.LabelInputFolder.Size = New System.Drawing.Size(284, 26)
        Me.LabelInputFolder.TabIndex = 0
        Me.LabelInputFolder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ButtonSelectInputFolder
        Me.ButtonSelectInputFolder.Location = New System.Drawing.Point(298, 22)
        Me.ButtonSelectInputFolder.Name = "ButtonSelectInputFolder"
        Me.ButtonSelectInputFolder.Size = New System.Drawing.Size(94, 30)
        Me.ButtonSelectInputFolder.TabIndex = 1
        Me.ButtonSelectInputFolder.Text = "(&F)Select"
        Me.ButtonSelectInputFolder.UseVisualStyleBackColor = True
        'LabelSelectTextFile
        Me.LabelSelectTextFile.Location = New System.Drawing.Point(8, 58)
        Me.LabelSelectTextFile.Name = "LabelSelectTextFile"
        Me.LabelSelectTextFile.Size = New System.Drawing.Size(384, 20)
        Me.LabelSelectTextFile.TabIndex = 2
        Me.LabelSelectTextFile.Text = "Source Text files:"
        'ListBoxTextFiles
        Me.ListBoxTextFiles.FormattingEnabled = True
        Me.ListBoxTextFiles.IntegralHeight = False
        Me.ListBoxTextFiles.Location = New System.Drawing.Point(8, 80)
        Me.ListBoxTextFiles.Name = "ListBoxTextFiles"
        Me.ListBoxTextFiles.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBoxTextFiles.Size = New System.Drawing.Size(384, 260)
        Me.ListBoxTextFiles.Sorted = True
        Me.ListBoxTextFiles.TabIndex = 3
        'CheckBoxAllTextFile
        Me.CheckBoxAllTextFile.AutoSize = True
        Me.CheckBoxAllTextFile.Location = New System.Drawing.Point(8, 346)
        Me.CheckBoxAllTextFile.Name = "CheckBoxAllTextFile"
        Me.CheckBoxAllTextFile.Size = New System.Drawing.Size(172, 22)
        Me.CheckBoxAllTextFile.TabIndex = 4
        Me.CheckBoxAllTextFile.Text = "(&A)Select All Files"
        Me.CheckBoxAllTextFile.UseVisualStyleBackColor = True
        'LabelSelectTextEncodingType
        Me.LabelSelectTextEncodingType.Location = New System.Drawing.Point(8, 378)
        Me.LabelSelectTextEncodingType.Name = "LabelSelectTextEncodingType"
        Me.LabelSelectTextEncodingType.Size = New System.Drawing.Size(384, 20)
        Me.LabelSelectTextEncodingType.TabIndex = 5
        Me.LabelSelectTextEncodingType.Text = "Type of text encoding:"
        'RadioButton1
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(8, 404)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(60, 22)
        Me.RadioButton1.TabIndex = 6
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "ANSI"
        Me.RadioButton1.UseVisualStyleBackColor = True
        'RadioButton2
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(76, 404)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(75, 22)
        Me.RadioButton2.TabIndex = 7
        Me.RadioButton2.Text = "Unicode"
        Me.RadioButton2.UseVisualStyleBackColor = True
        'RadioButton3
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(160, 404)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(140, 22)
        Me.RadioButton3.TabIndex = 8
        Me.RadioButton3.Text = "Unicode big endian"
        Me.RadioButton3.UseVisualStyleBackColor = True
        'RadioButton4
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(310, 404)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(65, 22)
        Me.RadioButton4.TabIndex = 9
        Me.RadioButton4.Text = "UTF-8"
        Me.RadioButton4.UseVisualStyleBackColor = True
        'FrameOutFolder
        Me.FrameOutFolder.Controls.Add(Me.TextBoxOutputFolder)
        Me.FrameOutFolder.Controls.Add(Me.ButtonSelectFolder)
        Me.FrameOutFolder.Location = New System.Drawing.Point(416, 8)
        Me.FrameOutFolder.Name = "FrameOutFolder"
        Me.FrameOutFolder.Size = New System.Drawing.Size(250, 96)
        Me.FrameOutFolder.TabIndex = 1
        Me.FrameOutFolder.TabStop = False
        Me.FrameOutFolder.Text = "Select output folder"
        'TextBoxOutputFolder
        Me.TextBoxOutputFolder.Location = New System.Drawing.Point(8, 24)
        Me.TextBoxOutputFolder.Name = "TextBoxOutputFolder"
        Me.TextBoxOutputFolder.Size = New System.Drawing.Size(234, 23)
        Me.TextBoxOutputFolder.TabIndex = 0
        'ButtonSelectFolder
        Me.ButtonSelectFolder.Location = New System.Drawing.Point(8, 56)
        Me.ButtonSelectFolder.Name = "ButtonSelectFolder"
        Me.ButtonSelectFolder.Size = New System.Drawing.Size(94, 30)
        Me.ButtonSelectFolder.TabIndex = 1
        Me.ButtonSelectFolder.Text = "(&S)Select"
        Me.ButtonSelectFolder.UseVisualStyleBackColor = True
        'FrameConversion
        Me.FrameConversion.Controls.Add(Me.ButtonToMP3)
        Me.FrameConversion.Controls.Add(Me.ButtonToWAV)
        Me.FrameConversion.Controls.Add(Me.ButtonStopConvert)
        Me.FrameConversion.Controls.Add(Me.ProgressBar1)
        Me.FrameConversion.Controls.Add(Me.LabelProgress)
        Me.FrameConversion.Location = New System.Drawing.Point(416, 110)
        Me.FrameConversion.Name = "FrameConversion"
        Me.FrameConversion.Size = New System.Drawing.Size(250, 180)
        Me.FrameConversion.TabIndex = 2
        Me.FrameConversion.TabStop = False
        Me.FrameConversion.Text = "Conversion"
        'ButtonToMP3
        Me.ButtonToMP3.Location = New System.Drawing.Point(8, 24)
        Me.ButtonToMP3.Name = "ButtonToMP3"
        Me.ButtonToMP3.Size = New System.Drawing.Size(113, 36)
        Me.ButtonToMP3.TabIndex = 0
        Me.ButtonToMP3.Text = "(&M)MP3"
        Me.ButtonToMP3.UseVisualStyleBackColor = True
        'ButtonToWAV
        Me.ButtonToWAV.Location = New System.Drawing.Point(129, 24)
        Me.ButtonToWAV.Name = "ButtonToWAV"
        Me.ButtonToWAV.Size = New System.Drawing.Size(113, 36)
        Me.ButtonToWAV.TabIndex = 1
        Me.ButtonToWAV.Text = "(&W)WAV"
        Me.ButtonToWAV.UseVisualStyleBackColor = True
        'ButtonStopConvert
        Me.ButtonStopConvert.Enabled = False
        Me.ButtonStopConvert.Location = New System.Drawing.Point(8, 66)
        Me.ButtonStopConvert.Name = "ButtonStopConvert"
        Me.ButtonStopConvert.Size = New System.Drawing.Size(234, 32)
        Me.ButtonStopConvert.TabIndex = 2
        Me.ButtonStopConvert.Text = "(&P)Stop Conversion"
        Me.ButtonStopConvert.UseVisualStyleBackColor = True
        'ProgressBar1
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 106)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(234, 20)
        Me.ProgressBar1.TabIndex = 3
        'LabelProgress
        Me.LabelProgress.AutoEllipsis = True
        Me.LabelProgress.Location = New System.Drawing.Point(8, 132)
        Me.LabelProgress.Name = "LabelProgress"
        Me.LabelProgress.Size = New System.Drawing.Size(234, 40)
        Me.LabelProgress.TabIndex = 4
        'LabelFailedFiles
        Me.LabelFailedFiles.Location = New System.Drawing.Point(416, 296)
        Me.LabelFailedFiles.Name = "LabelFailedFiles"
        Me.LabelFailedFiles.Size = New System.Drawing.Size(250, 20)
        Me.LabelFailedFiles.TabIndex = 3
        Me.LabelFailedFiles.Text = "The error files:"
        'ListBoxFailedFiles
        Me.ListBoxFailedFiles.FormattingEnabled = True
        Me.ListBoxFailedFiles.IntegralHeight = False
        Me.ListBoxFailedFiles.Location = New System.Drawing.Point(416, 318)
        Me.ListBoxFailedFiles.Name = "ListBoxFailedFiles"
        Me.ListBoxFailedFiles.Size = New System.Drawing.Size(250, 92)
        Me.ListBoxFailedFiles.TabIndex = 4
        'ButtonClose
        Me.ButtonClose.Location = New System.Drawing.Point(416, 416)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(250, 32)
        Me.ButtonClose.TabIndex = 5
        Me.ButtonClose.Text = "(&C)Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        'FormBatchText2Sound
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 456)
        Me.Controls.Add(Me.FrameInputFolder)
        Me.Controls.Add(Me.FrameOutFolder)
        Me.Controls.Add(Me.FrameConversion)
        Me.Controls.Add(Me.LabelFailedFiles)
        Me.Controls.Add(Me.ListBoxFailedFiles)
        Me.Controls.Add(Me.ButtonClose)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FormBatchText2Sound"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Batch convert text files to audio files"
        Me.FrameInputFolder.ResumeLayout(False)
        Me.FrameInputFolder.PerformLayout()
        Me.FrameOutFolder.ResumeLayout(False)
        Me.FrameOutFolder.PerformLayout()
        Me.FrameConversion.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrameInputFolder As System.Windows.Forms.GroupBox
    Friend WithEvents LabelInputFolder As System.Windows.Forms.Label
    Friend WithEvents ButtonSelectInputFolder As System.Windows.Forms.Button
    Friend WithEvents LabelSelectTextFile As System.Windows.Forms.Label
    Friend WithEvents ListBoxTextFiles As System.Windows.Forms.ListBox
    Friend WithEvents CheckBoxAllTextFile As System.Windows.Forms.CheckBox
    Friend WithEvents LabelSelectTextEncodingType As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents FrameOutFolder As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxOutputFolder As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSelectFolder As System.Windows.Forms.Button
    Friend WithEvents FrameConversion As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonToMP3 As System.Windows.Forms.Button
    Friend WithEvents ButtonToWAV As System.Windows.Forms.Button
    Friend WithEvents ButtonStopConvert As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelProgress As System.Windows.Forms.Label
    Friend WithEvents LabelFailedFiles As System.Windows.Forms.Label
    Friend WithEvents ListBoxFailedFiles As System.Windows.Forms.ListBox
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
