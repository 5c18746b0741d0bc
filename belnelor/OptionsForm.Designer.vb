<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OptionsForm))
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonSaveOptions = New System.Windows.Forms.Button()
        Me.CheckBoxMonitorClipboard = New System.Windows.Forms.CheckBox()
        Me.CheckBoxIERightMenuStopSpeak = New System.Windows.Forms.CheckBox()
        Me.CheckBoxExploreRightMenuStopSpeak = New System.Windows.Forms.CheckBox()
        Me.CheckBoxDefaultColor = New System.Windows.Forms.CheckBox()
        Me.ButtonMainBackColor = New System.Windows.Forms.Button()
        Me.ButtonMiddleTextColor = New System.Windows.Forms.Button()
        Me.ButtonBottomTextColor = New System.Windows.Forms.Button()
        Me.LabelUserDefine = New System.Windows.Forms.Label()
        Me.LabelBackColorTest = New System.Windows.Forms.Label()
        Me.LabelMiddleTextColorTest = New System.Windows.Forms.Label()
        Me.LabelBottomTextColorTest = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.LabelStopKey = New System.Windows.Forms.Label()
        Me.ComboBoxStopKey = New System.Windows.Forms.ComboBox()
        Me.CheckBoxStop = New System.Windows.Forms.CheckBox()
        Me.ComboBoxStopModifiers = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'ButtonClose
        '
        Me.ButtonClose.BackColor = System.Drawing.Color.Transparent
        Me.ButtonClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonClose.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonClose.Location = New System.Drawing.Point(387, 305)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonClose.Size = New System.Drawing.Size(89, 33)
        Me.ButtonClose.TabIndex = 9
        Me.ButtonClose.Text = "(&C)Close"
        Me.ButtonClose.UseVisualStyleBackColor = False
        '
        'ButtonSaveOptions
        '
        Me.ButtonSaveOptions.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSaveOptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonSaveOptions.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSaveOptions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonSaveOptions.Location = New System.Drawing.Point(152, 305)
        Me.ButtonSaveOptions.Name = "ButtonSaveOptions"
        Me.ButtonSaveOptions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonSaveOptions.Size = New System.Drawing.Size(167, 33)
        Me.ButtonSaveOptions.TabIndex = 8
        Me.ButtonSaveOptions.Text = "(&S)Save all settings"
        Me.ButtonSaveOptions.UseVisualStyleBackColor = False
        '
        'CheckBoxMonitorClipboard
        '
        Me.CheckBoxMonitorClipboard.AutoSize = True
        Me.CheckBoxMonitorClipboard.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxMonitorClipboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxMonitorClipboard.Location = New System.Drawing.Point(23, 112)
        Me.CheckBoxMonitorClipboard.Name = "CheckBoxMonitorClipboard"
        Me.CheckBoxMonitorClipboard.Size = New System.Drawing.Size(210, 24)
        Me.CheckBoxMonitorClipboard.TabIndex = 5
        Me.CheckBoxMonitorClipboard.Text = "Watch Clipboard to speak"
        Me.CheckBoxMonitorClipboard.UseVisualStyleBackColor = False
        '
        'CheckBoxIERightMenuStopSpeak
        '
        Me.CheckBoxIERightMenuStopSpeak.AutoSize = True
        Me.CheckBoxIERightMenuStopSpeak.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxIERightMenuStopSpeak.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxIERightMenuStopSpeak.Location = New System.Drawing.Point(23, 142)
        Me.CheckBoxIERightMenuStopSpeak.Name = "CheckBoxIERightMenuStopSpeak"
        Me.CheckBoxIERightMenuStopSpeak.Size = New System.Drawing.Size(626, 24)
        Me.CheckBoxIERightMenuStopSpeak.TabIndex = 6
        Me.CheckBoxIERightMenuStopSpeak.Text = "Set ""Stop GalteZo speaking"" in IE right button menu (Take effect after re-open I" & _
            "E)"
        Me.CheckBoxIERightMenuStopSpeak.UseVisualStyleBackColor = False
        '
        'CheckBoxExploreRightMenuStopSpeak
        '
        Me.CheckBoxExploreRightMenuStopSpeak.AutoSize = True
        Me.CheckBoxExploreRightMenuStopSpeak.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxExploreRightMenuStopSpeak.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxExploreRightMenuStopSpeak.Location = New System.Drawing.Point(23, 181)
        Me.CheckBoxExploreRightMenuStopSpeak.Name = "CheckBoxExploreRightMenuStopSpeak"
        Me.CheckBoxExploreRightMenuStopSpeak.Size = New System.Drawing.Size(453, 24)
        Me.CheckBoxExploreRightMenuStopSpeak.TabIndex = 7
        Me.CheckBoxExploreRightMenuStopSpeak.Text = "Set ""Stop GalteZo speaking"" in Explore right button menu"
        Me.CheckBoxExploreRightMenuStopSpeak.UseVisualStyleBackColor = False
        '
        'CheckBoxDefaultColor
        '
        Me.CheckBoxDefaultColor.AutoSize = True
        Me.CheckBoxDefaultColor.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxDefaultColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxDefaultColor.Location = New System.Drawing.Point(23, 12)
        Me.CheckBoxDefaultColor.Name = "CheckBoxDefaultColor"
        Me.CheckBoxDefaultColor.Size = New System.Drawing.Size(275, 24)
        Me.CheckBoxDefaultColor.TabIndex = 1
        Me.CheckBoxDefaultColor.Text = "Use default color for main interface"
        Me.CheckBoxDefaultColor.UseVisualStyleBackColor = False
        '
        'ButtonMainBackColor
        '
        Me.ButtonMainBackColor.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMainBackColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMainBackColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ButtonMainBackColor.Location = New System.Drawing.Point(141, 42)
        Me.ButtonMainBackColor.Name = "ButtonMainBackColor"
        Me.ButtonMainBackColor.Size = New System.Drawing.Size(120, 32)
        Me.ButtonMainBackColor.TabIndex = 2
        Me.ButtonMainBackColor.Text = "(&O)Back color"
        Me.ButtonMainBackColor.UseVisualStyleBackColor = False
        '
        'ButtonMiddleTextColor
        '
        Me.ButtonMiddleTextColor.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMiddleTextColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMiddleTextColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ButtonMiddleTextColor.Location = New System.Drawing.Point(267, 42)
        Me.ButtonMiddleTextColor.Name = "ButtonMiddleTextColor"
        Me.ButtonMiddleTextColor.Size = New System.Drawing.Size(188, 32)
        Me.ButtonMiddleTextColor.TabIndex = 3
        Me.ButtonMiddleTextColor.Text = "(&M)Middle text color"
        Me.ButtonMiddleTextColor.UseVisualStyleBackColor = False
        '
        'ButtonBottomTextColor
        '
        Me.ButtonBottomTextColor.BackColor = System.Drawing.Color.Transparent
        Me.ButtonBottomTextColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBottomTextColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ButtonBottomTextColor.Location = New System.Drawing.Point(460, 42)
        Me.ButtonBottomTextColor.Name = "ButtonBottomTextColor"
        Me.ButtonBottomTextColor.Size = New System.Drawing.Size(188, 32)
        Me.ButtonBottomTextColor.TabIndex = 4
        Me.ButtonBottomTextColor.Text = "(&B)Bottom text color"
        Me.ButtonBottomTextColor.UseVisualStyleBackColor = False
        '
        'LabelUserDefine
        '
        Me.LabelUserDefine.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUserDefine.Location = New System.Drawing.Point(41, 48)
        Me.LabelUserDefine.Name = "LabelUserDefine"
        Me.LabelUserDefine.Size = New System.Drawing.Size(94, 26)
        Me.LabelUserDefine.TabIndex = 10
        Me.LabelUserDefine.Text = "User define"
        '
        'LabelBackColorTest
        '
        Me.LabelBackColorTest.BackColor = System.Drawing.Color.White
        Me.LabelBackColorTest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelBackColorTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBackColorTest.Location = New System.Drawing.Point(141, 83)
        Me.LabelBackColorTest.Name = "LabelBackColorTest"
        Me.LabelBackColorTest.Size = New System.Drawing.Size(120, 26)
        Me.LabelBackColorTest.TabIndex = 11
        Me.LabelBackColorTest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelMiddleTextColorTest
        '
        Me.LabelMiddleTextColorTest.BackColor = System.Drawing.Color.White
        Me.LabelMiddleTextColorTest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelMiddleTextColorTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMiddleTextColorTest.ForeColor = System.Drawing.Color.Black
        Me.LabelMiddleTextColorTest.Location = New System.Drawing.Point(267, 83)
        Me.LabelMiddleTextColorTest.Name = "LabelMiddleTextColorTest"
        Me.LabelMiddleTextColorTest.Size = New System.Drawing.Size(188, 26)
        Me.LabelMiddleTextColorTest.TabIndex = 12
        Me.LabelMiddleTextColorTest.Text = "Text to speech, to mp3"
        Me.LabelMiddleTextColorTest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelBottomTextColorTest
        '
        Me.LabelBottomTextColorTest.BackColor = System.Drawing.Color.White
        Me.LabelBottomTextColorTest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelBottomTextColorTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBottomTextColorTest.Location = New System.Drawing.Point(460, 83)
        Me.LabelBottomTextColorTest.Name = "LabelBottomTextColorTest"
        Me.LabelBottomTextColorTest.Size = New System.Drawing.Size(188, 26)
        Me.LabelBottomTextColorTest.TabIndex = 13
        Me.LabelBottomTextColorTest.Text = "Vol Cyc Rate"
        Me.LabelBottomTextColorTest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelStopKey
        '
        Me.LabelStopKey.AutoSize = True
        Me.LabelStopKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.LabelStopKey.Location = New System.Drawing.Point(166, 256)
        Me.LabelStopKey.Name = "LabelStopKey"
        Me.LabelStopKey.Size = New System.Drawing.Size(39, 20)
        Me.LabelStopKey.TabIndex = 21
        Me.LabelStopKey.Text = "Key:"
        '
        'ComboBoxStopKey
        '
        Me.ComboBoxStopKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStopKey.Enabled = False
        Me.ComboBoxStopKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ComboBoxStopKey.FormattingEnabled = True
        Me.ComboBoxStopKey.Location = New System.Drawing.Point(211, 250)
        Me.ComboBoxStopKey.Name = "ComboBoxStopKey"
        Me.ComboBoxStopKey.Size = New System.Drawing.Size(70, 28)
        Me.ComboBoxStopKey.TabIndex = 20
        '
        'CheckBoxStop
        '
        Me.CheckBoxStop.AutoSize = True
        Me.CheckBoxStop.BackColor = System.Drawing.Color.Transparent
        Me.CheckBoxStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.CheckBoxStop.Location = New System.Drawing.Point(23, 222)
        Me.CheckBoxStop.Name = "CheckBoxStop"
        Me.CheckBoxStop.Size = New System.Drawing.Size(326, 24)
        Me.CheckBoxStop.TabIndex = 19
        Me.CheckBoxStop.Text = "For (S)Stop button, Enable Key Sequence"
        Me.CheckBoxStop.UseVisualStyleBackColor = False
        '
        'ComboBoxStopModifiers
        '
        Me.ComboBoxStopModifiers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxStopModifiers.Enabled = False
        Me.ComboBoxStopModifiers.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ComboBoxStopModifiers.FormattingEnabled = True
        Me.ComboBoxStopModifiers.Location = New System.Drawing.Point(24, 250)
        Me.ComboBoxStopModifiers.Name = "ComboBoxStopModifiers"
        Me.ComboBoxStopModifiers.Size = New System.Drawing.Size(128, 28)
        Me.ComboBoxStopModifiers.TabIndex = 18
        '
        'OptionsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(659, 350)
        Me.Controls.Add(Me.LabelStopKey)
        Me.Controls.Add(Me.ComboBoxStopKey)
        Me.Controls.Add(Me.CheckBoxStop)
        Me.Controls.Add(Me.ComboBoxStopModifiers)
        Me.Controls.Add(Me.LabelBottomTextColorTest)
        Me.Controls.Add(Me.LabelMiddleTextColorTest)
        Me.Controls.Add(Me.LabelBackColorTest)
        Me.Controls.Add(Me.LabelUserDefine)
        Me.Controls.Add(Me.ButtonBottomTextColor)
        Me.Controls.Add(Me.ButtonMiddleTextColor)
        Me.Controls.Add(Me.ButtonMainBackColor)
        Me.Controls.Add(Me.CheckBoxDefaultColor)
        Me.Controls.Add(Me.CheckBoxExploreRightMenuStopSpeak)
        Me.Controls.Add(Me.CheckBoxIERightMenuStopSpeak)
        Me.Controls.Add(Me.CheckBoxMonitorClipboard)
        Me.Controls.Add(Me.ButtonSaveOptions)
        Me.Controls.Add(Me.ButtonClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "OptionsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents ButtonClose As System.Windows.Forms.Button
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents ButtonSaveOptions As System.Windows.Forms.Button
    Friend WithEvents CheckBoxMonitorClipboard As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxIERightMenuStopSpeak As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxExploreRightMenuStopSpeak As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDefaultColor As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonMainBackColor As System.Windows.Forms.Button
    Friend WithEvents ButtonMiddleTextColor As System.Windows.Forms.Button
    Friend WithEvents ButtonBottomTextColor As System.Windows.Forms.Button
    Friend WithEvents LabelUserDefine As System.Windows.Forms.Label
    Friend WithEvents LabelBackColorTest As System.Windows.Forms.Label
    Friend WithEvents LabelMiddleTextColorTest As System.Windows.Forms.Label
    Friend WithEvents LabelBottomTextColorTest As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents LabelStopKey As System.Windows.Forms.Label
    Friend WithEvents ComboBoxStopKey As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxStop As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxStopModifiers As System.Windows.Forms.ComboBox
End Class
