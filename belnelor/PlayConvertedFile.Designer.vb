<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PlayConvertedFile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PlayConvertedFile))
        Me.ButtonPlay = New System.Windows.Forms.Button
        Me.LabelTTSEngineName1 = New System.Windows.Forms.Label
        Me.LabelTTSEngineName2 = New System.Windows.Forms.Label
        Me.LabelSuccess = New System.Windows.Forms.Label
        Me.LabelFile = New System.Windows.Forms.Label
        Me.LabelConvertTo = New System.Windows.Forms.Label
        Me.LabelElapsedTime1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.ButtonOpenFolder = New System.Windows.Forms.Button
        Me.LabelElapsedTime2 = New System.Windows.Forms.Label
        Me.LabelFileSize1 = New System.Windows.Forms.Label
        Me.LabelFileSize2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ButtonPlay
        '
        Me.ButtonPlay.BackColor = System.Drawing.Color.Transparent
        Me.ButtonPlay.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonPlay.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.ButtonPlay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonPlay.Location = New System.Drawing.Point(24, 173)
        Me.ButtonPlay.Name = "ButtonPlay"
        Me.ButtonPlay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonPlay.Size = New System.Drawing.Size(89, 32)
        Me.ButtonPlay.TabIndex = 0
        Me.ButtonPlay.Text = "(&P)Play"
        Me.ButtonPlay.UseVisualStyleBackColor = False
        '
        'LabelTTSEngineName1
        '
        Me.LabelTTSEngineName1.AutoSize = True
        Me.LabelTTSEngineName1.BackColor = System.Drawing.Color.Transparent
        Me.LabelTTSEngineName1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelTTSEngineName1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTTSEngineName1.ForeColor = System.Drawing.Color.Black
        Me.LabelTTSEngineName1.Location = New System.Drawing.Point(2, 136)
        Me.LabelTTSEngineName1.Name = "LabelTTSEngineName1"
        Me.LabelTTSEngineName1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelTTSEngineName1.Size = New System.Drawing.Size(96, 19)
        Me.LabelTTSEngineName1.TabIndex = 17
        Me.LabelTTSEngineName1.Text = "TTS engine:"
        Me.LabelTTSEngineName1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelTTSEngineName2
        '
        Me.LabelTTSEngineName2.AutoSize = True
        Me.LabelTTSEngineName2.BackColor = System.Drawing.Color.Transparent
        Me.LabelTTSEngineName2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelTTSEngineName2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTTSEngineName2.ForeColor = System.Drawing.Color.Black
        Me.LabelTTSEngineName2.Location = New System.Drawing.Point(119, 136)
        Me.LabelTTSEngineName2.Name = "LabelTTSEngineName2"
        Me.LabelTTSEngineName2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelTTSEngineName2.Size = New System.Drawing.Size(164, 19)
        Me.LabelTTSEngineName2.TabIndex = 16
        Me.LabelTTSEngineName2.Text = "LabelTTSEngineName"
        '
        'LabelSuccess
        '
        Me.LabelSuccess.AutoSize = True
        Me.LabelSuccess.BackColor = System.Drawing.Color.Transparent
        Me.LabelSuccess.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelSuccess.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSuccess.ForeColor = System.Drawing.Color.Black
        Me.LabelSuccess.Location = New System.Drawing.Point(1, 56)
        Me.LabelSuccess.Name = "LabelSuccess"
        Me.LabelSuccess.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelSuccess.Size = New System.Drawing.Size(169, 19)
        Me.LabelSuccess.TabIndex = 13
        Me.LabelSuccess.Text = "sound file successfully!"
        '
        'LabelFile
        '
        Me.LabelFile.AutoSize = True
        Me.LabelFile.BackColor = System.Drawing.Color.Transparent
        Me.LabelFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFile.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFile.ForeColor = System.Drawing.Color.Black
        Me.LabelFile.Location = New System.Drawing.Point(1, 30)
        Me.LabelFile.Name = "LabelFile"
        Me.LabelFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFile.Size = New System.Drawing.Size(258, 19)
        Me.LabelFile.TabIndex = 12
        Me.LabelFile.Text = "D:\Program Files\mediafiles\1.mp3"
        '
        'LabelConvertTo
        '
        Me.LabelConvertTo.AutoSize = True
        Me.LabelConvertTo.BackColor = System.Drawing.Color.Transparent
        Me.LabelConvertTo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelConvertTo.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelConvertTo.ForeColor = System.Drawing.Color.Black
        Me.LabelConvertTo.Location = New System.Drawing.Point(1, 4)
        Me.LabelConvertTo.Name = "LabelConvertTo"
        Me.LabelConvertTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelConvertTo.Size = New System.Drawing.Size(121, 19)
        Me.LabelConvertTo.TabIndex = 11
        Me.LabelConvertTo.Text = "Convert text as:"
        '
        'LabelElapsedTime1
        '
        Me.LabelElapsedTime1.AutoSize = True
        Me.LabelElapsedTime1.BackColor = System.Drawing.Color.Transparent
        Me.LabelElapsedTime1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelElapsedTime1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelElapsedTime1.ForeColor = System.Drawing.Color.Black
        Me.LabelElapsedTime1.Location = New System.Drawing.Point(2, 112)
        Me.LabelElapsedTime1.Name = "LabelElapsedTime1"
        Me.LabelElapsedTime1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelElapsedTime1.Size = New System.Drawing.Size(105, 19)
        Me.LabelElapsedTime1.TabIndex = 15
        Me.LabelElapsedTime1.Text = "Elapsed time:"
        Me.LabelElapsedTime1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ButtonClose
        '
        Me.ButtonClose.BackColor = System.Drawing.Color.Transparent
        Me.ButtonClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonClose.Location = New System.Drawing.Point(308, 173)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonClose.Size = New System.Drawing.Size(89, 32)
        Me.ButtonClose.TabIndex = 2
        Me.ButtonClose.Text = "(&C)Close"
        Me.ButtonClose.UseVisualStyleBackColor = False
        '
        'ButtonOpenFolder
        '
        Me.ButtonOpenFolder.BackColor = System.Drawing.Color.Transparent
        Me.ButtonOpenFolder.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonOpenFolder.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.ButtonOpenFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonOpenFolder.Location = New System.Drawing.Point(135, 173)
        Me.ButtonOpenFolder.Name = "ButtonOpenFolder"
        Me.ButtonOpenFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonOpenFolder.Size = New System.Drawing.Size(148, 32)
        Me.ButtonOpenFolder.TabIndex = 1
        Me.ButtonOpenFolder.Text = "(&O)Open Folder"
        Me.ButtonOpenFolder.UseVisualStyleBackColor = False
        '
        'LabelElapsedTime2
        '
        Me.LabelElapsedTime2.AutoSize = True
        Me.LabelElapsedTime2.BackColor = System.Drawing.Color.Transparent
        Me.LabelElapsedTime2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelElapsedTime2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelElapsedTime2.ForeColor = System.Drawing.Color.Black
        Me.LabelElapsedTime2.Location = New System.Drawing.Point(119, 112)
        Me.LabelElapsedTime2.Name = "LabelElapsedTime2"
        Me.LabelElapsedTime2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelElapsedTime2.Size = New System.Drawing.Size(131, 19)
        Me.LabelElapsedTime2.TabIndex = 14
        Me.LabelElapsedTime2.Text = "LabelElapsedtime"
        '
        'LabelFileSize1
        '
        Me.LabelFileSize1.AutoSize = True
        Me.LabelFileSize1.BackColor = System.Drawing.Color.Transparent
        Me.LabelFileSize1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFileSize1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFileSize1.ForeColor = System.Drawing.Color.Black
        Me.LabelFileSize1.Location = New System.Drawing.Point(37, 87)
        Me.LabelFileSize1.Name = "LabelFileSize1"
        Me.LabelFileSize1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFileSize1.Size = New System.Drawing.Size(70, 19)
        Me.LabelFileSize1.TabIndex = 71
        Me.LabelFileSize1.Text = "File size:"
        Me.LabelFileSize1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelFileSize2
        '
        Me.LabelFileSize2.AutoSize = True
        Me.LabelFileSize2.BackColor = System.Drawing.Color.Transparent
        Me.LabelFileSize2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelFileSize2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFileSize2.ForeColor = System.Drawing.Color.Black
        Me.LabelFileSize2.Location = New System.Drawing.Point(119, 87)
        Me.LabelFileSize2.Name = "LabelFileSize2"
        Me.LabelFileSize2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelFileSize2.Size = New System.Drawing.Size(98, 19)
        Me.LabelFileSize2.TabIndex = 70
        Me.LabelFileSize2.Text = "LabelFileSize"
        '
        'PlayConvertedFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CancelButton = Me.ButtonClose
        Me.ClientSize = New System.Drawing.Size(409, 214)
        Me.Controls.Add(Me.ButtonOpenFolder)
        Me.Controls.Add(Me.LabelFileSize1)
        Me.Controls.Add(Me.LabelFileSize2)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.ButtonPlay)
        Me.Controls.Add(Me.LabelTTSEngineName1)
        Me.Controls.Add(Me.LabelTTSEngineName2)
        Me.Controls.Add(Me.LabelSuccess)
        Me.Controls.Add(Me.LabelFile)
        Me.Controls.Add(Me.LabelConvertTo)
        Me.Controls.Add(Me.LabelElapsedTime1)
        Me.Controls.Add(Me.LabelElapsedTime2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1280, 250)
        Me.MinimumSize = New System.Drawing.Size(425, 250)
        Me.Name = "PlayConvertedFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Play by Default media player"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents ButtonPlay As System.Windows.Forms.Button
    Public WithEvents LabelTTSEngineName1 As System.Windows.Forms.Label
    Public WithEvents LabelTTSEngineName2 As System.Windows.Forms.Label
    Public WithEvents LabelSuccess As System.Windows.Forms.Label
    Public WithEvents LabelFile As System.Windows.Forms.Label
    Public WithEvents LabelConvertTo As System.Windows.Forms.Label
    Public WithEvents LabelElapsedTime1 As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents LabelElapsedTime2 As System.Windows.Forms.Label
    Public WithEvents ButtonClose As System.Windows.Forms.Button
    Public WithEvents LabelFileSize1 As System.Windows.Forms.Label
    Public WithEvents LabelFileSize2 As System.Windows.Forms.Label
    Public WithEvents ButtonOpenFolder As System.Windows.Forms.Button
End Class
