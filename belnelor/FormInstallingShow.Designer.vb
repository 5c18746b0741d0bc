<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInstallingShow
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormInstallingShow))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerEnd = New System.Windows.Forms.Timer(Me.components)
        Me.ButtonNext1 = New System.Windows.Forms.Button
        Me.ButtonNext2 = New System.Windows.Forms.Button
        Me.ButtonBack2 = New System.Windows.Forms.Button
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
        Me.ButtonNext1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonNext1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonNext1.Location = New System.Drawing.Point(700, 318)
        Me.ButtonNext1.Name = "ButtonNext1"
        Me.ButtonNext1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonNext1.Size = New System.Drawing.Size(131, 30)
        Me.ButtonNext1.TabIndex = 16
        Me.ButtonNext1.Text = "(&N)Next"
        Me.ButtonNext1.UseVisualStyleBackColor = False
        '
        'ButtonNext2
        '
        Me.ButtonNext2.BackColor = System.Drawing.Color.Transparent
        Me.ButtonNext2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonNext2.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonNext2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonNext2.Location = New System.Drawing.Point(700, 429)
        Me.ButtonNext2.Name = "ButtonNext2"
        Me.ButtonNext2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonNext2.Size = New System.Drawing.Size(131, 30)
        Me.ButtonNext2.TabIndex = 22
        Me.ButtonNext2.Text = "(&N)Next"
        Me.ButtonNext2.UseVisualStyleBackColor = False
        Me.ButtonNext2.Visible = False
        '
        'ButtonBack2
        '
        Me.ButtonBack2.BackColor = System.Drawing.Color.Transparent
        Me.ButtonBack2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonBack2.Font = New System.Drawing.Font("Tahoma", 11.25!)
        Me.ButtonBack2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonBack2.Location = New System.Drawing.Point(700, 377)
        Me.ButtonBack2.Name = "ButtonBack2"
        Me.ButtonBack2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonBack2.Size = New System.Drawing.Size(131, 30)
        Me.ButtonBack2.TabIndex = 21
        Me.ButtonBack2.Text = "(&B)Back"
        Me.ButtonBack2.UseVisualStyleBackColor = False
        Me.ButtonBack2.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = My.Resources.Resources.P01Function_EN
        Me.PictureBox1.InitialImage = My.Resources.Resources.P01Function_EN
        Me.PictureBox1.Location = New System.Drawing.Point(10, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(684, 516)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'FormInstallingShow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(843, 573)
        Me.Controls.Add(Me.ButtonNext2)
        Me.Controls.Add(Me.ButtonBack2)
        Me.Controls.Add(Me.ButtonNext1)
        Me.Controls.Add(Me.PictureBox1)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormInstallingShow"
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
End Class
