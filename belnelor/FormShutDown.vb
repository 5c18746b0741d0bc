''' <summary>
''' Counts down from 30 on the label and calls MainForm.Shut_Down when the count reaches zero,
''' unless the user cancels; closing the form, which the cancel button does, disables the timer so
''' the countdown stops.
''' </summary>
Public Class FormShutDown
    Dim Init_Int16 As Int16
    Dim Time_Int16 As Int16
    Private Sub FormShutDown_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Timer1.Enabled = False
    End Sub
    Private Sub FormShutDown_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Language()

        Init_Int16 = 30
        LabelTime.Text = Init_Int16

        Timer1.Enabled = True
    End Sub


    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The label text holds the countdown state, read back on each tick, so "30" becomes 29.
        Time_Int16 = CInt(LabelTime.Text) - 1
        LabelTime.Text = Time_Int16
        If Time_Int16 <= 0 Then
            ' Stopping the timer first keeps later ticks from calling Shut_Down again.
            Timer1.Enabled = False
            MainForm.Shut_Down()
        End If

    End Sub


    Private Sub ButtonCancelShutDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancelShutDown.Click
        Me.Close()
    End Sub
    Private Sub Language()
        Me.Text = z(Automatic_Shut_Down_Integer)
        LabelShutDown1.Text = z(The_computer_will_shut_down_Integer)
        LabelShutDown2.Text = z(Seconds_Integer)
        ' The ampersand makes E the button's access key.
        ButtonCancelShutDown.Text = "(&E)" & z(Cancel_Integer) & vbNewLine & z(Shut_Down_Integer)
    End Sub

End Class
