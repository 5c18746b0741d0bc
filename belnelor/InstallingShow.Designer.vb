<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InstallingShow
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InstallingShow))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerEnd = New System.Windows.Forms.Timer(Me.components)
        Me.ButtonNext1 = New System.Windows.Forms.Button
        Me.ButtonNext2 = New System.Windows.Forms.Button
        Me.ButtonBack2 = New System.Windows.Forms.Button
        Me.ButtonNext3 = New System.Windows.Forms.Button
        Me.ButtonBack3 = New System.Windows.Forms.Button
        Me.ButtonNext4 = New System.Windows.Forms.Button
        Me.ButtonBack4 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 8000
        '
        'Timer3
        '
        Me.Timer3.Interval = 10000
        '
        'TimerEnd
        '
        Me.TimerEnd.Interval = 15000
        '
        'ButtonNext1
        '
        Me.ButtonNext1.BackColor = System.Drawing.Color.Transparent
        Me.ButtonNext1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonNext1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ButtonNext1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonNext1.Location = New System.Drawing.Point(700, 75)
        Me.ButtonNext1.Name = "ButtonNext1"
        Me.ButtonNext1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonNext1.Size = New System.Drawing.Size(90, 30)
        Me.ButtonNext1.TabIndex = 16
        Me.ButtonNext1.Text = "(&N)Next"
        Me.ButtonNext1.UseVisualStyleBackColor = False
        '
        'ButtonNext2
        '
        Me.ButtonNext2.BackColor = System.Drawing.Color.Transparent
        Me.ButtonNext2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonNext2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ButtonNext2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonNext2.Location = New System.Drawing.Point(700, 310)
        Me.ButtonNext2.Name = "ButtonNext2"
        Me.ButtonNext2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonNext2.Size = New System.Drawing.Size(90, 30)
        Me.ButtonNext2.TabIndex = 18
        Me.ButtonNext2.Text = "(&N)Next"
        Me.ButtonNext2.UseVisualStyleBackColor = False
        Me.ButtonNext2.Visible = False
        '
        'ButtonBack2
        '
        Me.ButtonBack2.BackColor = System.Drawing.Color.Transparent
        Me.ButtonBack2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonBack2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ButtonBack2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonBack2.Location = New System.Drawing.Point(700, 256)
        Me.ButtonBack2.Name = "ButtonBack2"
        Me.ButtonBack2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonBack2.Size = New System.Drawing.Size(90, 30)
        Me.ButtonBack2.TabIndex = 17
        Me.ButtonBack2.Text = "(&B)Back"
        Me.ButtonBack2.UseVisualStyleBackColor = False
        Me.ButtonBack2.Visible = False
        '
        'ButtonNext3
        '
        Me.ButtonNext3.BackColor = System.Drawing.Color.Transparent
        Me.ButtonNext3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonNext3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ButtonNext3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonNext3.Location = New System.Drawing.Point(700, 189)
        Me.ButtonNext3.Name = "ButtonNext3"
        Me.ButtonNext3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonNext3.Size = New System.Drawing.Size(90, 30)
        Me.ButtonNext3.TabIndex = 20
        Me.ButtonNext3.Text = "(&N)Next"
        Me.ButtonNext3.UseVisualStyleBackColor = False
        Me.ButtonNext3.Visible = False
        '
        'ButtonBack3
        '
        Me.ButtonBack3.BackColor = System.Drawing.Color.Transparent
        Me.ButtonBack3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonBack3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ButtonBack3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonBack3.Location = New System.Drawing.Point(700, 137)
        Me.ButtonBack3.Name = "ButtonBack3"
        Me.ButtonBack3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonBack3.Size = New System.Drawing.Size(90, 30)
        Me.ButtonBack3.TabIndex = 19
        Me.ButtonBack3.Text = "(&B)Back"
        Me.ButtonBack3.UseVisualStyleBackColor = False
        Me.ButtonBack3.Visible = False
        '
        'ButtonNext4
        '
        Me.ButtonNext4.BackColor = System.Drawing.Color.Transparent
        Me.ButtonNext4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonNext4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ButtonNext4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonNext4.Location = New System.Drawing.Point(700, 429)
        Me.ButtonNext4.Name = "ButtonNext4"
        Me.ButtonNext4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonNext4.Size = New System.Drawing.Size(90, 30)
        Me.ButtonNext4.TabIndex = 22
        Me.ButtonNext4.Text = "(&N)Next"
        Me.ButtonNext4.UseVisualStyleBackColor = False
        Me.ButtonNext4.Visible = False
        '
        'ButtonBack4
        '
        Me.ButtonBack4.BackColor = System.Drawing.Color.Transparent
        Me.ButtonBack4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonBack4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.ButtonBack4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonBack4.Location = New System.Drawing.Point(700, 377)
        Me.ButtonBack4.Name = "ButtonBack4"
        Me.ButtonBack4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonBack4.Size = New System.Drawing.Size(90, 30)
        Me.ButtonBack4.TabIndex = 21
        Me.ButtonBack4.Text = "(&B)Back"
        Me.ButtonBack4.UseVisualStyleBackColor = False
        Me.ButtonBack4.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = My.Resources.Resources.P01Function_EN
        Me.PictureBox1.InitialImage = My.Resources.Resources.P03UsageMSWord_EN
        Me.PictureBox1.Location = New System.Drawing.Point(10, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(684, 516)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'InstallingShow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(793, 573)
        Me.Controls.Add(Me.ButtonNext4)
        Me.Controls.Add(Me.ButtonBack4)
        Me.Controls.Add(Me.ButtonNext3)
        Me.Controls.Add(Me.ButtonBack3)
        Me.Controls.Add(Me.ButtonNext2)
        Me.Controls.Add(Me.ButtonBack2)
        Me.Controls.Add(Me.ButtonNext1)
        Me.Controls.Add(Me.PictureBox1)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InstallingShow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Please read the following information carefully"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents TimerEnd As System.Windows.Forms.Timer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents ButtonNext1 As System.Windows.Forms.Button
    Public WithEvents ButtonNext2 As System.Windows.Forms.Button
    Public WithEvents ButtonBack2 As System.Windows.Forms.Button
    Public WithEvents ButtonNext3 As System.Windows.Forms.Button
    Public WithEvents ButtonBack3 As System.Windows.Forms.Button
    Public WithEvents ButtonNext4 As System.Windows.Forms.Button
    Public WithEvents ButtonBack4 As System.Windows.Forms.Button
End Class
