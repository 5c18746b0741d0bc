<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WavToMp3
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
        Me.ButtonSourceWav = New System.Windows.Forms.Button
        Me.TextBoxSourceWav = New System.Windows.Forms.TextBox
        Me.ButtonTargetMP3 = New System.Windows.Forms.Button
        Me.TextBoxTargetMP3 = New System.Windows.Forms.TextBox
        Me.LabelCompress = New System.Windows.Forms.Label
        Me.LabelElapsedTime = New System.Windows.Forms.Label
        Me.ButtonConvert = New System.Windows.Forms.Button
        Me.ButtonStop = New System.Windows.Forms.Button
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.SuspendLayout()
        '
        'ButtonSourceWav
        '
        Me.ButtonSourceWav.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ButtonSourceWav.Location = New System.Drawing.Point(12, 12)
        Me.ButtonSourceWav.Name = "ButtonSourceWav"
        Me.ButtonSourceWav.Size = New System.Drawing.Size(170, 28)
        Me.ButtonSourceWav.TabIndex = 0
        Me.ButtonSourceWav.Text = "Select a wav file"
        Me.ButtonSourceWav.UseVisualStyleBackColor = True
        '
        'TextBoxSourceWav
        '
        Me.TextBoxSourceWav.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.TextBoxSourceWav.Location = New System.Drawing.Point(190, 15)
        Me.TextBoxSourceWav.Name = "TextBoxSourceWav"
        Me.TextBoxSourceWav.Size = New System.Drawing.Size(380, 23)
        Me.TextBoxSourceWav.TabIndex = 1
        '
        'ButtonTargetMP3
        '
        Me.ButtonTargetMP3.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ButtonTargetMP3.Location = New System.Drawing.Point(12, 48)
        Me.ButtonTargetMP3.Name = "ButtonTargetMP3"
        Me.ButtonTargetMP3.Size = New System.Drawing.Size(170, 28)
        Me.ButtonTargetMP3.TabIndex = 2
        Me.ButtonTargetMP3.Text = "MP3 file name"
        Me.ButtonTargetMP3.UseVisualStyleBackColor = True
        '
        'TextBoxTargetMP3
        '
        Me.TextBoxTargetMP3.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.TextBoxTargetMP3.Location = New System.Drawing.Point(190, 51)
        Me.TextBoxTargetMP3.Name = "TextBoxTargetMP3"
        Me.TextBoxTargetMP3.Size = New System.Drawing.Size(380, 23)
        Me.TextBoxTargetMP3.TabIndex = 3
        '
        'LabelCompress
        '
        Me.LabelCompress.AutoSize = True
        Me.LabelCompress.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.LabelCompress.Location = New System.Drawing.Point(12, 90)
        Me.LabelCompress.Name = "LabelCompress"
        Me.LabelCompress.Size = New System.Drawing.Size(0, 16)
        Me.LabelCompress.TabIndex = 4
        '
        'LabelElapsedTime
        '
        Me.LabelElapsedTime.AutoSize = True
        Me.LabelElapsedTime.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.LabelElapsedTime.Location = New System.Drawing.Point(490, 90)
        Me.LabelElapsedTime.Name = "LabelElapsedTime"
        Me.LabelElapsedTime.Size = New System.Drawing.Size(64, 16)
        Me.LabelElapsedTime.TabIndex = 5
        Me.LabelElapsedTime.Text = "00:00:00"
        '
        'ButtonConvert
        '
        Me.ButtonConvert.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ButtonConvert.Location = New System.Drawing.Point(12, 120)
        Me.ButtonConvert.Name = "ButtonConvert"
        Me.ButtonConvert.Size = New System.Drawing.Size(150, 32)
        Me.ButtonConvert.TabIndex = 6
        Me.ButtonConvert.Text = "Start conversion"
        Me.ButtonConvert.UseVisualStyleBackColor = True
        '
        'ButtonStop
        '
        Me.ButtonStop.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ButtonStop.Location = New System.Drawing.Point(175, 120)
        Me.ButtonStop.Name = "ButtonStop"
        Me.ButtonStop.Size = New System.Drawing.Size(150, 32)
        Me.ButtonStop.TabIndex = 7
        Me.ButtonStop.Text = "Stop Conversion"
        Me.ButtonStop.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonClose.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ButtonClose.Location = New System.Drawing.Point(470, 120)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(100, 32)
        Me.ButtonClose.TabIndex = 8
        Me.ButtonClose.Text = "Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "WAV (*.wav)|*.wav"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "mp3"
        Me.SaveFileDialog1.Filter = "MP3 (*.mp3)|*.mp3"
        '
        'WavToMp3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonClose
        Me.ClientSize = New System.Drawing.Size(582, 164)
        Me.Controls.Add(Me.ButtonSourceWav)
        Me.Controls.Add(Me.TextBoxSourceWav)
        Me.Controls.Add(Me.ButtonTargetMP3)
        Me.Controls.Add(Me.TextBoxTargetMP3)
        Me.Controls.Add(Me.LabelCompress)
        Me.Controls.Add(Me.LabelElapsedTime)
        Me.Controls.Add(Me.ButtonConvert)
        Me.Controls.Add(Me.ButtonStop)
        Me.Controls.Add(Me.ButtonClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "WavToMp3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Convert WAV to MP3"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents ButtonSourceWav As System.Windows.Forms.Button
    Public WithEvents TextBoxSourceWav As System.Windows.Forms.TextBox
    Public WithEvents ButtonTargetMP3 As System.Windows.Forms.Button
    Public WithEvents TextBoxTargetMP3 As System.Windows.Forms.TextBox
    Public WithEvents LabelCompress As System.Windows.Forms.Label
    Public WithEvents LabelElapsedTime As System.Windows.Forms.Label
    Public WithEvents ButtonConvert As System.Windows.Forms.Button
    Public WithEvents ButtonStop As System.Windows.Forms.Button
    Public WithEvents ButtonClose As System.Windows.Forms.Button
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Public WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
