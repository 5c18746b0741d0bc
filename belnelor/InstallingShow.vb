' Shows a four-page picture walkthrough in a dialog that cannot be closed until its last page is
' confirmed. Load fills the captions and the first picture from shared globals, then deletes
' several setup files from the application folder. Each page is one picture plus its own Next
' button, and pages after the first also have a Back button. Next handlers ask a Yes/No question
' before advancing, while Back handlers step back without asking. The last Next sets
' isCanClose_Boolean so FormClosing lets the close through, and every closing attempt writes a
' fixed value to the shared Command_String.
Imports System.Drawing

Public Class InstallingShow

    Private ImageID_Integer As Integer
    ''' <summary>
    ''' Set to False in Load and set to True only by ButtonNext4_Click; FormClosing reads it to
    ''' decide whether to cancel.
    ''' </summary>
    Private isCanClose_Boolean As Boolean


    Private Sub InstallingShow_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is refused until isCanClose_Boolean is set, so the title-bar close button and Alt+F4 do
        ' nothing before the last page is confirmed.
        If Not isCanClose_Boolean Then e.Cancel = True
        ' Runs on every closing attempt, including ones cancelled on the line above, so
        ' Command_String is written even when the form stays open.
        Command_String = "215C16F7337A4F609D5B36E09D06A915_00"
    End Sub


    Private Sub InstallingShow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A failed statement is skipped and the next one runs. A missing picture or absent file
        ' does not stop the rest of Load, and each Kill below is attempted on its own.
        On Error Resume Next

        Me.Text = InstallingShow_Title_Str
        PictureBox1.Image = InstallingShow_PictureBox1_Image01
        Me.ButtonNext1.Text = InstallingShow_ButtonNextText_Str
        Me.ButtonNext2.Text = InstallingShow_ButtonNextText_Str
        Me.ButtonNext3.Text = InstallingShow_ButtonNextText_Str
        Me.ButtonNext4.Text = InstallingShow_ButtonNextText_Str
        Me.ButtonBack2.Text = InstallingShow_ButtonBackText_Str
        Me.ButtonBack3.Text = InstallingShow_ButtonBackText_Str
        Me.ButtonBack4.Text = InstallingShow_ButtonBackText_Str


        isCanClose_Boolean = False
        ' The / operator gives a Double that is converted back to Integer for Top, placing the
        ' picture a quarter of the leftover height from the top. For example, Height 400 and
        ' picture height 201 give 199/4 = 49.75, which is stored as 50.
        Me.PictureBox1.Top = (Me.Height - Me.PictureBox1.Height) / 4
        ImageID_Integer = 1

        ' Kill raises an error when the file is not in MyApp.MainAppPath_String, and the handler
        ' at the top of Load moves on to the next deletion.
        Call Kill(MyApp.MainAppPath_String & "\dotnetfx2.exe")
        Call Kill(MyApp.MainAppPath_String & "\mstts4Mary.exe")
        Call Kill(MyApp.MainAppPath_String & "\mstts4Mike.exe")
        Call Kill(MyApp.MainAppPath_String & "\spchapi.exe")
        Call Kill(MyApp.MainAppPath_String & "\Microsoft-Chinese-TTS-51.msi")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling the timer first makes this tick fire once per enabling. It then restores the
        ' first-page picture.
        Timer1.Enabled = False
        PictureBox1.Image = InstallingShow_PictureBox1_Image01
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick

    End Sub

    Private Sub TimerEnd_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerEnd.Tick

    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub ButtonNext1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNext1.Click
        ' Button2 is the default, so pressing Enter at the prompt answers No and the page stays
        ' put. On Yes, page 1 moves to page 2, showing Image02 with ButtonBack2 and ButtonNext2.
        If MessageBox.Show(InstallingShow_MsgText_Str, InstallingShow_MsgTitle_Str, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        PictureBox1.Image = InstallingShow_PictureBox1_Image02
        ' All seven buttons are hidden before the target pair is shown, so only one page's buttons
        ' are visible, whatever was showing before.
        ButtonNext1.Visible = False
        ButtonBack2.Visible = False
        ButtonNext2.Visible = False
        ButtonBack3.Visible = False
        ButtonNext3.Visible = False
        ButtonBack4.Visible = False
        ButtonNext4.Visible = False

        ButtonBack2.Visible = True
        ButtonNext2.Visible = True
    End Sub

    Private Sub ButtonNext3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNext3.Click
        ' On Yes, page 3 moves to page 4, showing Image04 with ButtonBack4 and ButtonNext4.
        If MessageBox.Show(InstallingShow_MsgText_Str, InstallingShow_MsgTitle_Str, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        PictureBox1.Image = InstallingShow_PictureBox1_Image04
        ButtonNext1.Visible = False
        ButtonBack2.Visible = False
        ButtonNext2.Visible = False
        ButtonBack3.Visible = False
        ButtonNext3.Visible = False
        ButtonBack4.Visible = False
        ButtonNext4.Visible = False

        ButtonBack4.Visible = True
        ButtonNext4.Visible = True
    End Sub

    Private Sub ButtonNext2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNext2.Click
        ' On Yes, page 2 moves to page 3, showing Image03 with ButtonBack3 and ButtonNext3.
        If MessageBox.Show(InstallingShow_MsgText_Str, InstallingShow_MsgTitle_Str, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        PictureBox1.Image = InstallingShow_PictureBox1_Image03
        ButtonNext1.Visible = False
        ButtonBack2.Visible = False
        ButtonNext2.Visible = False
        ButtonBack3.Visible = False
        ButtonNext3.Visible = False
        ButtonBack4.Visible = False
        ButtonNext4.Visible = False
        ButtonBack3.Visible = True
        ButtonNext3.Visible = True
    End Sub

    Private Sub ButtonNext1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonNext1.Paint
        ' When the shared flag is set, this draws a black line one pixel thick and 10 pixels long
        ' at the shared Next coordinates. For example, X 5 and Y 20 give a line from (5,20) to
        ' (15,20). The other Next painters draw the same line.
        If isToDrawAccessKeyUnderline_Boolean Then
            Dim mypen As New Pen(Color.Black, 1)
            e.Graphics.DrawLine(mypen, InstallingShow_ButtonNext_PaintX, InstallingShow_ButtonNext_PaintY, InstallingShow_ButtonNext_PaintX + 10, InstallingShow_ButtonNext_PaintY)
        End If

    End Sub

    Private Sub ButtonBack3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonBack3.Paint
        ' Draws the same 10-pixel line as the Next painters, but at
        ' InstallingShow_ButtonBack_PaintX and InstallingShow_ButtonBack_PaintY, which all Back
        ' buttons share.
        If isToDrawAccessKeyUnderline_Boolean Then
            Dim mypen As New Pen(Color.Black, 1)
            e.Graphics.DrawLine(mypen, InstallingShow_ButtonBack_PaintX, InstallingShow_ButtonBack_PaintY, InstallingShow_ButtonBack_PaintX + 10, InstallingShow_ButtonBack_PaintY)
        End If
    End Sub

    Private Sub ButtonNext3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonNext3.Paint
        If isToDrawAccessKeyUnderline_Boolean Then
            Dim mypen As New Pen(Color.Black, 1)
            e.Graphics.DrawLine(mypen, InstallingShow_ButtonNext_PaintX, InstallingShow_ButtonNext_PaintY, InstallingShow_ButtonNext_PaintX + 10, InstallingShow_ButtonNext_PaintY)
        End If
    End Sub

    Private Sub ButtonBack2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonBack2.Paint
        If isToDrawAccessKeyUnderline_Boolean Then
            Dim mypen As New Pen(Color.Black, 1)
            e.Graphics.DrawLine(mypen, InstallingShow_ButtonBack_PaintX, InstallingShow_ButtonBack_PaintY, InstallingShow_ButtonBack_PaintX + 10, InstallingShow_ButtonBack_PaintY)
        End If
    End Sub

    Private Sub ButtonNext2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonNext2.Paint
        If isToDrawAccessKeyUnderline_Boolean Then
            Dim mypen As New Pen(Color.Black, 1)
            e.Graphics.DrawLine(mypen, InstallingShow_ButtonNext_PaintX, InstallingShow_ButtonNext_PaintY, InstallingShow_ButtonNext_PaintX + 10, InstallingShow_ButtonNext_PaintY)
        End If
    End Sub

    Private Sub ButtonNext4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNext4.Click
        ' This is the only place that sets isCanClose_Boolean to True. Setting it before Close is
        ' what keeps FormClosing from cancelling this close.
        If MessageBox.Show(InstallingShow_MsgText_Str, InstallingShow_MsgTitle_Str, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        isCanClose_Boolean = True
        Me.Close()
    End Sub

    Private Sub ButtonBack4_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonBack4.Paint
        ' Draws the same line as ButtonBack3_Paint, at the shared Back coordinates.
        If isToDrawAccessKeyUnderline_Boolean Then
            Dim mypen As New Pen(Color.Black, 1)
            e.Graphics.DrawLine(mypen, InstallingShow_ButtonBack_PaintX, InstallingShow_ButtonBack_PaintY, InstallingShow_ButtonBack_PaintX + 10, InstallingShow_ButtonBack_PaintY)
        End If
    End Sub

    Private Sub ButtonNext4_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonNext4.Paint
        ' Draws the same line as ButtonNext1_Paint, at the shared Next coordinates.
        If isToDrawAccessKeyUnderline_Boolean Then
            Dim mypen As New Pen(Color.Black, 1)
            e.Graphics.DrawLine(mypen, InstallingShow_ButtonNext_PaintX, InstallingShow_ButtonNext_PaintY, InstallingShow_ButtonNext_PaintX + 10, InstallingShow_ButtonNext_PaintY)
        End If
    End Sub

    Private Sub ButtonBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBack3.Click
        ' Back buttons change page without the confirmation prompt. Here page 3 returns to page 2,
        ' showing Image02 with ButtonBack2 and ButtonNext2.
        PictureBox1.Image = InstallingShow_PictureBox1_Image02
        ButtonNext1.Visible = False
        ButtonBack2.Visible = False
        ButtonNext2.Visible = False
        ButtonBack3.Visible = False
        ButtonNext3.Visible = False
        ButtonBack4.Visible = False
        ButtonNext4.Visible = False

        ButtonBack2.Visible = True
        ButtonNext2.Visible = True
    End Sub

    Private Sub ButtonBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBack2.Click
        ' Page 2 returns to page 1, where only ButtonNext1 is shown, because the first page has no
        ' Back button.
        PictureBox1.Image = InstallingShow_PictureBox1_Image01
        ButtonNext1.Visible = False
        ButtonBack2.Visible = False
        ButtonNext2.Visible = False
        ButtonBack3.Visible = False
        ButtonNext3.Visible = False
        ButtonBack4.Visible = False
        ButtonNext4.Visible = False
        ButtonNext1.Visible = True
    End Sub

    Private Sub ButtonBack4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBack4.Click
        ' Page 4 returns to page 3, showing Image03 with ButtonBack3 and ButtonNext3. The last
        ' page can only be left by going back or by confirming ButtonNext4.
        PictureBox1.Image = InstallingShow_PictureBox1_Image03
        ButtonNext1.Visible = False
        ButtonBack2.Visible = False
        ButtonNext2.Visible = False
        ButtonBack3.Visible = False
        ButtonNext3.Visible = False
        ButtonBack4.Visible = False
        ButtonNext4.Visible = False
        ButtonBack3.Visible = True
        ButtonNext3.Visible = True
    End Sub

End Class
