<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormShutDown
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormShutDown))
        Me.LabelShutDown1 = New System.Windows.Forms.Label
        Me.ButtonCancelShutDown = New System.Windows.Forms.Button
        Me.LabelTime = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LabelShutDown2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'LabelShutDown1
        '
        Me.LabelShutDown1.AutoSize = True
        Me.LabelShutDown1.Font = New System.Drawing.Font("Tahoma", 15.75!)
        Me.LabelShutDown1.Location = New System.Drawing.Point(3, 19)
        Me.LabelShutDown1.Name = "LabelShutDown1"
        Me.LabelShutDown1.Size = New System.Drawing.Size(286, 25)
        Me.LabelShutDown1.TabIndex = 5
        Me.LabelShutDown1.Text = "The computer will shut down"
        '
        'ButtonCancelShutDown
        '
        Me.ButtonCancelShutDown.Font = New System.Drawing.Font("Tahoma", 15.75!)
        Me.ButtonCancelShutDown.Location = New System.Drawing.Point(264, 48)
        Me.ButtonCancelShutDown.Name = "ButtonCancelShutDown"
        Me.ButtonCancelShutDown.Size = New System.Drawing.Size(142, 96)
        Me.ButtonCancelShutDown.TabIndex = 4
        Me.ButtonCancelShutDown.Text = "(E)Cancel Shut Down"
        Me.ButtonCancelShutDown.UseVisualStyleBackColor = True
        '
        'LabelTime
        '
        Me.LabelTime.AutoSize = True
        Me.LabelTime.Font = New System.Drawing.Font("Tahoma", 36.0!)
        Me.LabelTime.Location = New System.Drawing.Point(12, 69)
        Me.LabelTime.Name = "LabelTime"
        Me.LabelTime.Size = New System.Drawing.Size(77, 58)
        Me.LabelTime.TabIndex = 3
        Me.LabelTime.Text = "30"
        Me.LabelTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'LabelShutDown2
        '
        Me.LabelShutDown2.AutoSize = True
        Me.LabelShutDown2.Font = New System.Drawing.Font("Tahoma", 15.75!)
        Me.LabelShutDown2.Location = New System.Drawing.Point(108, 84)
        Me.LabelShutDown2.Name = "LabelShutDown2"
        Me.LabelShutDown2.Size = New System.Drawing.Size(93, 25)
        Me.LabelShutDown2.TabIndex = 6
        Me.LabelShutDown2.Text = "seconds "
        '
        'FormShutDown
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Red
        Me.ClientSize = New System.Drawing.Size(409, 146)
        Me.Controls.Add(Me.LabelShutDown2)
        Me.Controls.Add(Me.LabelShutDown1)
        Me.Controls.Add(Me.ButtonCancelShutDown)
        Me.Controls.Add(Me.LabelTime)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormShutDown"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Automatic Shut Down"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelShutDown1 As System.Windows.Forms.Label
    Friend WithEvents ButtonCancelShutDown As System.Windows.Forms.Button
    Friend WithEvents LabelTime As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LabelShutDown2 As System.Windows.Forms.Label
End Class
