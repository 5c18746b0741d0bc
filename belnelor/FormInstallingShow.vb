''' <summary>
''' Shows a two-page information dialog with a picture and a Next button on each page. Load reads
''' the UI language, sets the captions and first image, and removes the program's tmp folder.
''' ButtonNext1 asks the user to confirm reading the first page, then swaps in the second image and
''' the Back and Next buttons. ButtonBack2 restores page one. Only a confirmed ButtonNext2 sets the
''' flag that lets the form close.
''' </summary>
Public Class FormInstallingShow
    Dim ImageID_Integer As Integer
    ''' <summary>
    ''' Set only by ButtonNext2_Click after the user answers Yes, and read by FormClosing.
    ''' </summary>
    Dim isCanClose_Boolean As Boolean

    Private Sub FormInstallingShow_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        
        ' Every close attempt but the system's shutdown or logoff is cancelled until ButtonNext2
        ' has been confirmed. The title-bar close and Alt+F4 cannot close the form.
        If Not isCanClose_Boolean And e.CloseReason <> CloseReason.WindowsShutDown Then e.Cancel = True

    End Sub

    Private Sub FormInstallingShow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If any step fails, including the language file read or the delete, the rest of Load
        ' still runs.
        On Error Resume Next
        MainForm.LanguageUIReadFile(MainForm.GetDefaultLanguageName(), AppLatinName_Str)
        Call Language()
        isCanClose_Boolean = False
        ' Places the picture at a quarter of the spare height, e.g. (401 - 200) / 4 = 50.25,
        ' rounded to Top = 50.
        Me.PictureBox1.Top = (Me.Height - Me.PictureBox1.Height) / 4
        Me.ImageID_Integer = 1
        ' The tmp folder in the program's own folder. Under On Error Resume Next, a missing or
        ' locked folder is silently skipped.
        System.IO.Directory.Delete(Application.StartupPath & "\tmp", True)
    End Sub

    Private Sub Language()
        Me.Text = z(Basic_use_Integer)
        Me.PictureBox1.Image = FormInstallingShow_PictureBox1_Image01
        ' Both Next buttons share the Alt+N key, and only one of them is visible at a time.
        Me.ButtonNext1.Text = "(&N)" & z(Next_Integer)
        Me.ButtonNext2.Text = "(&N)" & z(Next_Integer)
        Me.ButtonBack2.Text = "(&B)" & z(Back_Integer)
    End Sub


    Private Sub ButtonNext1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNext1.Click
        ' No is the default button, so pressing Enter stays on this page.
        If MessageBox.Show(z(Have_you_read_this_information_Integer), _
                           z(Installing_Integer) & " " & AppLangName_Str, _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question, _
                           MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Me.PictureBox1.Image = FormInstallingShow_PictureBox1_Image02
        Me.ButtonNext1.Visible = False
        Me.ButtonBack2.Visible = True
        Me.ButtonNext2.Visible = True
    End Sub

    Private Sub ButtonNext2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNext2.Click
        If MessageBox.Show(z(Have_you_read_this_information_Integer), _
                        z(Installing_Integer) & " " & AppLangName_Str, _
                        MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question, _
                        MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' The flag must be set before Close, otherwise FormClosing cancels the close.
        isCanClose_Boolean = True
        Me.Close()
    End Sub

    Private Sub ButtonBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBack2.Click
        ' Puts back the page-one state that Language and Load set up.
        Me.PictureBox1.Image = FormInstallingShow_PictureBox1_Image01
        Me.ButtonNext1.Visible = True
        Me.ButtonBack2.Visible = False
        Me.ButtonNext2.Visible = False
    End Sub
End Class
