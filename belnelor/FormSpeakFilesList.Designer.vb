<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSpeakFilesList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSpeakFilesList))
        Me.ButtonSpeak = New System.Windows.Forms.Button
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.LabelOpenFileEncodingType = New System.Windows.Forms.Label
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.TimerInitial = New System.Windows.Forms.Timer(Me.components)
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.DriveListBox1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
        Me.FileListBox1 = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.CheckBoxAllTextFile = New System.Windows.Forms.CheckBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DirListBox1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox
        Me.LabelSelectedFileList = New System.Windows.Forms.Label
        Me.SuspendLayout()
        'ButtonSpeak
        Me.ButtonSpeak.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSpeak.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonSpeak.Location = New System.Drawing.Point(419, 351)
        Me.ButtonSpeak.Name = "ButtonSpeak"
        Me.ButtonSpeak.Size = New System.Drawing.Size(145, 72)
        Me.ButtonSpeak.TabIndex = 143
        Me.ButtonSpeak.Text = "(&R)Read aloud"
        Me.ButtonSpeak.UseVisualStyleBackColor = False
        'ButtonClose
        Me.ButtonClose.BackColor = System.Drawing.Color.Transparent
        Me.ButtonClose.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonClose.Location = New System.Drawing.Point(419, 430)
        Me.ButtonClose.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(145, 32)
        Me.ButtonClose.TabIndex = 144
        Me.ButtonClose.Text = "(&C)Close"
        Me.ButtonClose.UseVisualStyleBackColor = False
        'LabelOpenFileEncodingType
        Me.LabelOpenFileEncodingType.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelOpenFileEncodingType.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelOpenFileEncodingType.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.LabelOpenFileEncodingType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelOpenFileEncodingType.Location = New System.Drawing.Point(415, 198)
        Me.LabelOpenFileEncodingType.Name = "LabelOpenFileEncodingType"
        Me.LabelOpenFileEncodingType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelOpenFileEncodingType.Size = New System.Drawing.Size(152, 43)
        Me.LabelOpenFileEncodingType.TabIndex = 145
        Me.LabelOpenFileEncodingType.Text = "Text Encoding Type:"
        Me.LabelOpenFileEncodingType.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        'RadioButton4
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(415, 325)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(50, 17)
        Me.RadioButton4.TabIndex = 141
        Me.RadioButton4.Text = "UTF8"
        Me.RadioButton4.UseVisualStyleBackColor = True
        'RadioButton2
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(415, 269)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(63, 17)
        Me.RadioButton2.TabIndex = 139
        Me.RadioButton2.Text = "Unicode"
        Me.RadioButton2.UseVisualStyleBackColor = True
        'RadioButton1
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(415, 244)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(60, 17)
        Me.RadioButton1.TabIndex = 138
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Default"
        Me.RadioButton1.UseVisualStyleBackColor = True
        'TimerInitial
        Me.TimerInitial.Enabled = True
        'RadioButton3
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(415, 297)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(115, 17)
        Me.RadioButton3.TabIndex = 140
        Me.RadioButton3.Text = "Unicode big endian"
        Me.RadioButton3.UseVisualStyleBackColor = True
        'DriveListBox1
        Me.DriveListBox1.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.DriveListBox1.FormattingEnabled = True
        Me.DriveListBox1.Location = New System.Drawing.Point(5, -1)
        Me.DriveListBox1.Name = "DriveListBox1"
        Me.DriveListBox1.Size = New System.Drawing.Size(206, 27)
        Me.DriveListBox1.TabIndex = 134
        'FileListBox1
        Me.FileListBox1.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.FileListBox1.FormattingEnabled = True
        Me.FileListBox1.Location = New System.Drawing.Point(215, 41)
        Me.FileListBox1.Name = "FileListBox1"
        Me.FileListBox1.Pattern = "*.txt"
        Me.FileListBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.FileListBox1.Size = New System.Drawing.Size(194, 382)
        Me.FileListBox1.TabIndex = 136
        'CheckBoxAllTextFile
        Me.CheckBoxAllTextFile.AutoSize = True
        Me.CheckBoxAllTextFile.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.CheckBoxAllTextFile.Location = New System.Drawing.Point(225, 434)
        Me.CheckBoxAllTextFile.Name = "CheckBoxAllTextFile"
        Me.CheckBoxAllTextFile.Size = New System.Drawing.Size(172, 22)
        Me.CheckBoxAllTextFile.TabIndex = 137
        Me.CheckBoxAllTextFile.Text = "(&A)Select All Text Files"
        Me.CheckBoxAllTextFile.UseVisualStyleBackColor = True
        'DirListBox1
        Me.DirListBox1.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.DirListBox1.FormattingEnabled = True
        Me.DirListBox1.IntegralHeight = False
        Me.DirListBox1.Location = New System.Drawing.Point(5, 30)
        Me.DirListBox1.Name = "DirListBox1"
        Me.DirListBox1.Size = New System.Drawing.Size(206, 434)
        Me.DirListBox1.TabIndex = 135
        Me.ToolTip1.SetToolTip(Me.DirListBox1, "Double click to select folder")
        'LabelSelectedFileList
        Me.LabelSelectedFileList.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelSelectedFileList.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelSelectedFileList.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.LabelSelectedFileList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelSelectedFileList.Location = New System.Drawing.Point(217, 0)
        Me.LabelSelectedFileList.Name = "LabelSelectedFileList"
        Me.LabelSelectedFileList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelSelectedFileList.Size = New System.Drawing.Size(192, 38)
        Me.LabelSelectedFileList.TabIndex = 142
        Me.LabelSelectedFileList.Text = "File list:"
        Me.LabelSelectedFileList.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        'FormSpeakFilesList
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(573, 464)
        Me.Controls.Add(Me.ButtonSpeak)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.LabelOpenFileEncodingType)
        Me.Controls.Add(Me.RadioButton4)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.DriveListBox1)
        Me.Controls.Add(Me.FileListBox1)
        Me.Controls.Add(Me.CheckBoxAllTextFile)
        Me.Controls.Add(Me.DirListBox1)
        Me.Controls.Add(Me.LabelSelectedFileList)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(589, 500)
        Me.MinimumSize = New System.Drawing.Size(589, 500)
        Me.Name = "FormSpeakFilesList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Speak Files List"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonSpeak As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Public WithEvents LabelOpenFileEncodingType As System.Windows.Forms.Label
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TimerInitial As System.Windows.Forms.Timer
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents DriveListBox1 As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
    Friend WithEvents FileListBox1 As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents CheckBoxAllTextFile As System.Windows.Forms.CheckBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DirListBox1 As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
    Public WithEvents LabelSelectedFileList As System.Windows.Forms.Label
End Class
