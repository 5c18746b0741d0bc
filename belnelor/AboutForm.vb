''' <summary>
''' About dialog that fills its captions, tooltips and contact fields from shared strings when it
''' loads, and opens the email or site through the shell on double-click. It shares the
''' isPauseAds_Boolean flag with the rest of the program: load and the timer set it True, and the
''' Close button and FormClosing set it back to False. The Close button's paint handler draws its
''' own access-key underline.
''' </summary>
Public Class AboutForm

    Private Sub TextBoxAppEmail_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxAppEmail.DoubleClick
        ' Any failure to start the mail handler jumps to the empty handler, so nothing is shown to
        ' the user.
        On Error GoTo Http_Error : System.Diagnostics.Process.Start("mailto:" & TextBoxAppEmail.Text) : Exit Sub
Http_Error:
    End Sub

    Private Sub TextBoxAppSite_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxAppSite.DoubleClick
        ' The form closes only when starting the site succeeds; on failure the error number and
        ' description are shown and the form stays open.
        On Error GoTo Http_Error : System.Diagnostics.Process.Start(TextBoxAppSite.Text) : Me.Close() : Exit Sub
Http_Error:  MessageBox.Show(Err.Number & "   " & Err.Description, MyApp.Msg_BoxTitle_String)
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        isPauseAds_Boolean = False
        Me.Close()
    End Sub

    Private Sub ButtonClose_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonClose.Paint
        If isToDrawAccessKeyUnderline_Boolean Then
            Dim pen As System.Drawing.Pen = New Pen(Color.Black, 1.0F)
            ' The underline is a 9-pixel horizontal line from the stored X,Y, drawn only while the
            ' flag asks for it.
            e.Graphics.DrawLine(pen, AboutForm_ButtonCloseHotKeyUnderline_PaintX, AboutForm_ButtonCloseHotKeyUnderline_PaintY, AboutForm_ButtonCloseHotKeyUnderline_PaintX + 9, AboutForm_ButtonCloseHotKeyUnderline_PaintY)
            pen.Dispose()
        End If
    End Sub

    Private Sub AboutForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        isPauseAds_Boolean = False
    End Sub

    Private Sub AboutForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A failing assignment is skipped and the remaining captions are still set.
        On Error Resume Next
        Me.Text = AboutForm_Title_Str
        ButtonClose.Text = AboutForm_ButtonCloseText_Str
        ToolTip1.SetToolTip(ButtonClose, AboutForm_ButtonCloseTip_Str)

        LabelAppName.Text = AboutForm_LabelAppNameText_Str
        LabelVersion.Text = AboutForm_LabelVersionText_Str & MyApp.AppVersion_String
        LabelOS.Text = AboutForm_LabelOSText_Str
        LabelAppEmail.Text = AboutForm_LabelAppEmailText_Str
        ToolTip1.SetToolTip(TextBoxAppEmail, AboutForm_TextBoxAppEmailTip_Str)
        LabelAppSite.Text = AboutForm_LabelAppSiteText_Str
        ToolTip1.SetToolTip(TextBoxAppSite, AboutForm_TextBoxAppSiteTip_Str)

        isPauseAds_Boolean = True
        TextBoxAppEmail.Text = MyApp.AppEmail_String
        TextBoxAppSite.Text = MyApp.AppSiteUrl_String
        ' Mid$ keeps characters from position 12 onward, so a 15-character URL keeps its last 4; a
        ' URL under 12 characters gives an empty prefix.
        LabelAppCompany.Text = Mid$(MyApp.AppSiteUrl_String, 12) & AboutForm_LabelAppCompanyText_Str

        LabelAuthor.Text = AboutForm_LabelAuthorText_Str
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling first makes the tick fire only once per start.
        Timer1.Enabled = False
        isPauseAds_Boolean = True
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub LabelAppCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelAppCompany.Click

    End Sub
End Class
