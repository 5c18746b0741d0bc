' Shows a help window whose captions and tooltips are filled from z, indexed by named constants,
' and then lined up by placing each control just past the right edge of the one before it. While
' the window is open it keeps the shared flag isPauseAds_Boolean set to True, and it sets the flag
' back to False when the window closes. The help buttons send fixed page addresses to the shell.
' The voice buttons run the main form's menu handlers directly.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Public Class FormHelp

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        isPauseAds_Boolean = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' This runs on every way of closing the form, including the Close button, the title-bar X and
    ''' Alt+F4, so the flag set at load is always cleared.
    ''' </summary>
    Private Sub FormHelp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        isPauseAds_Boolean = False
    End Sub

    Private Sub FormHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If any lookup or layout step in Language fails, the code goes on to the next statement,
        ' so the flag is still set and the form shows with whatever text was applied.
        On Error Resume Next

        '调用语言显示模块
        Language()

        ' This is set after Language runs and stays True until a close path resets it.
        isPauseAds_Boolean = True
    End Sub

    Private Sub ButtonFAQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFAQ.Click
        '连接帮助文档
        System.Diagnostics.Process.Start(MyApp.AppURL_String & "/faq.htm")
    End Sub

    Private Sub ButtonAppSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAppSite.Click
        '连接软件官网
        System.Diagnostics.Process.Start(MyApp.AppSiteUrl_String)
    End Sub

    Private Sub ButtonAboutVoiceQuality_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAboutVoiceQuality.Click
        '连接软件官网，关于声音质量
        System.Diagnostics.Process.Start(MyApp.AppURL_String & "/faq.htm#AboutVoice")
    End Sub

    Private Sub ButtonMSWordFAQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMSWordFAQ.Click
        '连接软件官网，关于MsWord朗读
        System.Diagnostics.Process.Start(MyApp.AppURL_String & "/faq.htm#MSWord")
    End Sub

    Private Sub ButtonWordPerfectFAQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonWordPerfectFAQ.Click
        '连接软件官网，关于WordPerfect朗读
        System.Diagnostics.Process.Start(MyApp.AppURL_String & "/faq.htm#WordPerfect")
    End Sub

    Private Sub ButtonOpenTrayMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        '打开菜单
        FormTrayMenu.Show()

        '关闭窗体本身
        Me.Close()

    End Sub

    '语言显示调用模块
    Private Sub Language()

        ' Each caption is the text z returns for its constant, so the wording follows whatever z
        ' holds at load time.
        Me.Text = z(Help_Integer)

        '如何设置语音类型？
        Me.LabelSelectVoice01.Text = z(How_to_select_the_voice_Integer)

        '点击菜单 选择声音 选择声音
        Me.LabelSelectVoice02.Text = z(Click_Select_Voice_button_Integer)

        '选择声音
        Me.ButtonSelectVoice.Text = "(&S)" & z(Select_Voice_Integer)
        Me.ToolTip1.SetToolTip(Me.ButtonSelectVoice, z(Click_here_you_can_also_select_the_voice_Integer))
        ' This comes after the label text is set, so if the label sizes itself to its text, Right
        ' already includes the new text width.
        Me.ButtonSelectVoice.Left = Me.LabelSelectVoice02.Right + 10

        '语音质量
        Me.LabelVoiceQuality01.Text = z(Voice_quality_Integer)

        '文本朗读语音引擎决定了软件的声音质量，您可以在我们的主页上获取更多信息。
        Me.LabelVoiceQuality02.Text = z(Text_to_speech_engine_determines_the_quality_of_vo_Integer)

        '查看根据语音质量的详细描述信息
        Me.ButtonAboutVoiceQuality.Text = z(Read_the_details_online_Integer)
        Me.ToolTip1.SetToolTip(Me.ButtonAboutVoiceQuality, z(On_our_website_Integer))

        '调整语音质量的左边点
        Me.LabelVoiceQuality02.Left = Me.LabelVoiceQuality01.Right + 2
        Me.ButtonAboutVoiceQuality.Left = Me.LabelVoiceQuality02.Right + 10

        '如何朗读更多语言？
        Me.LabelMoreLanguage01.Text = z(How_to_read_aloud_more_languages_Integer)

        '在您的计算机上安装适当的语音类型，软件就可以朗读了
        Me.LabelMoreLanguage02.Text = z(Install_the_appropriate_language_voice_on_your_PC_Integer)

        '点击进入下载页面
        Me.ButtonDownLoadTTS.Text = z(Click_here_to_download_Integer)
        Me.ToolTip1.SetToolTip(Me.ButtonDownLoadTTS, z(On_our_website_Integer))
        Me.ButtonDownLoadTTS.Left = Me.LabelMoreLanguage02.Right + 10

        '如何批量将文本文件转换成mp3文件？
        Me.LabelToMp301.Text = z(How_to_convert_text_files_to_MP3_files_in_batches_Integer)

        '打开菜单中的"文件"菜单，选择"批量将文本文件转换成mp3文件"；
        Me.LabelToMp302.Text = z(Click_File_menu_select_Batch_convert_text_files_to_Integer)

        '如何朗读电子表格文档
        Me.LabelMSWord01.Text = z(Read_aloud_the_MS_Word_document_Integer)

        '要想在微软电子表格软件出将软件的快捷朗读按钮加入到工具条上的话，请访问我们的主页
        Me.ToolTip1.SetToolTip(Me.PictureBoxIconMSWord, z(To_add_these_icons_in_your_toolbar_in_MS_Word_or_W_Integer))
        ' This uses the same chain of label, then icon 2 px after it, then button 10 px after the
        ' icon.
        Me.PictureBoxIconMSWord.Left = Me.LabelMSWord01.Right + 2
        Me.ButtonMSWordFAQ.Text = z(Read_the_details_online_Integer)
        Me.ToolTip1.SetToolTip(Me.ButtonMSWordFAQ, z(On_our_website_Integer))
        Me.ButtonMSWordFAQ.Left = Me.PictureBoxIconMSWord.Right + 10

        '如何朗读文字处理文档
        Me.LabelWordPerfect01.Text = z(Read_aloud_the_WordPerfect_document_Integer)
        Me.ToolTip1.SetToolTip(Me.PictureBoxIconWordPerfect, z(To_add_these_icons_in_your_toolbar_in_MS_Word_or_W_Integer))
        Me.PictureBoxIconWordPerfect.Left = Me.LabelWordPerfect01.Right + 2
        Me.ButtonWordPerfectFAQ.Text = z(Read_the_details_online_Integer)
        Me.ToolTip1.SetToolTip(Me.ButtonWordPerfectFAQ, z(On_our_website_Integer))
        Me.ButtonWordPerfectFAQ.Left = Me.PictureBoxIconWordPerfect.Right + 10

        '注意
        Me.LabelNotice01.Text = z(Notice_Integer)

        '请看一下屏幕的右下角，有一个图标。将鼠标置于该图标，则可以查看程序运行相关提示信息。鼠标左击图标，可以显示或隐藏程序的主界面。鼠标右击图标，则会弹出程序的菜单。
        Me.LabelNotice02.Text = z(Look_at_the_bottom_right_of_the_screen_there_is_an_Integer)
        Me.LabelNotice02.Left = Me.LabelNotice01.Right + 2
        Me.ToolTip1.SetToolTip(Me.PictureBoxIconTaskbar, z(The_application_icon_Integer))
        ' Left is half the label's width, measured from the form's edge rather than from the
        ' label. With Option Strict Off, the Double result of / is rounded to even. For example, a
        ' label from 10 to 75 gives 65 / 2 = 32.5, which becomes 32.
        Me.PictureBoxIconTaskbar.Left = (Me.LabelNotice01.Right - Me.LabelNotice01.Left) / 2
        ' This puts the icon directly below the label.
        Me.PictureBoxIconTaskbar.Top = Me.LabelNotice01.Bottom

        '本软件中内置有一个剪贴板监控，可以尝试使用它朗读您通过“复制”或“Ctrl+C”方式选择的任何文本。默认情况下，该功能是没有打开的。
        Me.LabelOthers01.Text = z(There_is_a_clipboard_monitor_within_this_software__Integer)

        '访问我们的主页
        Me.ButtonAppSite.Text = z(Access_our_website_Integer)
        Me.ToolTip1.SetToolTip(Me.ButtonAppSite, z(Click_here_to_visit_our_website_Integer))

        '在线帮助
        Me.ButtonFAQ.Text = z(Help_online_Integer)
        Me.ToolTip1.SetToolTip(Me.ButtonFAQ, z(More_information_on_our_website_Integer))

        '关闭
        Me.ButtonClose.Text = "(&C)" & z(Close_Integer)
        Me.ToolTip1.SetToolTip(Me.ButtonClose, z(Close_this_window_Integer))

    End Sub

    Private Sub ButtonSelectVoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSelectVoice.Click

        ' Closing first also clears the flag through FormClosing before the main form's voice
        ' selection starts.
        Me.Close()

        '重设语音选择
        MainForm.MainForm_MenuStrip1_SelectVoice_SelectVoice_Click(MainForm.MainForm_MenuStrip1_SelectVoice_SelectVoice, New System.EventArgs)

    End Sub

    Private Sub ButtonDownLoadTTS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDownLoadTTS.Click

        '进入下载页面
        MainForm.MainForm_MenuStrip1_SelectVoice_DownLoadTTS_Click(MainForm.MainForm_MenuStrip1_SelectVoice_DownLoadTTS, New System.EventArgs)

    End Sub

End Class
