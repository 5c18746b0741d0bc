' Maps key names to key codes and switches the interface language from a line-per-entry language
' file. SetLanguageUI records the chosen language and ticks the matching menu item, then hands off
' to LanguageUIReadFile. LanguageUIReadFile picks a fallback file when needed, fills the z array
' with the file's lines and then calls Language. Both methods update
' MainControlsSet.UILanguageName_String, so after a fallback it names the file that was actually
' loaded.
Imports System.IO

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the code for a digit, letter or function-key name. The values equal those of
    ''' System.Windows.Forms.Keys: "0" to "9" give 48 to 57, "A" to "Z" give 65 to 90, and "F1" to
    ''' "F12" give 112 to 123. For example, "F5" gives 116.
    ''' </summary>
    Public Function GetKeyCode(KeyName_String As String) As Integer
        Select Case KeyName_String
            Case "0"
                Return 48
            Case "1"
                Return 49
            Case "2"
                Return 50
            Case "3"
                Return 51
            Case "4"
                Return 52
            Case "5"
                Return 53
            Case "6"
                Return 54
            Case "7"
                Return 55
            Case "8"
                Return 56
            Case "9"
                Return 57
            Case "F1"
                Return 112
            Case "F2"
                Return 113
            Case "F3"
                Return 114
            Case "F4"
                Return 115
            Case "F5"
                Return 116
            Case "F6"
                Return 117
            Case "F7"
                Return 118
            Case "F8"
                Return 119
            Case "F9"
                Return 120
            Case "F10"
                Return 121
            Case "F11"
                Return 122
            Case "F12"
                Return 123
            Case "A"
                Return 65
            Case "B"
                Return 66
            Case "C"
                Return 67
            Case "D"
                Return 68
            Case "E"
                Return 69
            Case "F"
                Return 70
            Case "G"
                Return 71
            Case "H"
                Return 72
            Case "I"
                Return 73
            Case "J"
                Return 74
            Case "K"
                Return 75
            Case "L"
                Return 76
            Case "M"
                Return 77
            Case "N"
                Return 78
            Case "O"
                Return 79
            Case "P"
                Return 80
            Case "Q"
                Return 81
            Case "R"
                Return 82
            Case "S"
                Return 83
            Case "T"
                Return 84
            Case "U"
                Return 85
            Case "V"
                Return 86
            Case "W"
                Return 87
            Case "X"
                Return 88
            Case "Y"
                Return 89
            Case "Z"
                Return 90

        End Select
        ' Any name not listed, including an empty string, reaches this line and gets 0.
        Return 0
    End Function

    ''' <summary>
    ''' Sets the interface language and then loads its file. For the app whose Latin name is
    ''' "TingWangYe", the language menu is hidden and Simplified Chinese is forced, whatever was
    ''' passed in.
    ''' </summary>
    Public Sub SetLanguageUI(LanguageName_String As String)
        MainControlsSet.UILanguageName_String = LanguageName_String
        If AppLatinName_Str = "TingWangYe" Then
            MainForm_MenuStrip1_LanguageUI.Visible = False
            LanguageUIReadFile("SChinese", AppLatinName_Str)
            ' Leaving here skips the menu ticks, which are pointless while the menu is hidden.
            Exit Sub
        End If

        ' All items are cleared first so that exactly one language item stays ticked after the
        ' Select below.
        UncheckLanguageUIMenu()
        Select Case MainControlsSet.UILanguageName_String

            Case "Bulgarian"
                MainForm_MenuStrip1_LanguageUI_Bulgarian.Checked = True
            Case "SChinese"
                MainForm_MenuStrip1_LanguageUI_ChineseSimplified.Checked = True
            Case "TChinese"
                MainForm_MenuStrip1_LanguageUI_ChineseTraditional.Checked = True
            Case "Croatian"
                MainForm_MenuStrip1_LanguageUI_Croatian.Checked = True
            Case "Czech"
                MainForm_MenuStrip1_LanguageUI_Czech.Checked = True
            Case "Danish"
                MainForm_MenuStrip1_LanguageUI_Danish.Checked = True
            Case "Dutch"
                MainForm_MenuStrip1_LanguageUI_Dutch.Checked = True
            Case "English"
                MainForm_MenuStrip1_LanguageUI_English.Checked = True
            Case "Filipino"
                MainForm_MenuStrip1_LanguageUI_Filipino.Checked = True
            Case "Finnish"
                MainForm_MenuStrip1_LanguageUI_Finnish.Checked = True
            Case "French"
                MainForm_MenuStrip1_LanguageUI_French.Checked = True
            Case "German"
                MainForm_MenuStrip1_LanguageUI_German.Checked = True
            Case "Greek"
                MainForm_MenuStrip1_LanguageUI_Greek.Checked = True
            Case "Indonesian"
                MainForm_MenuStrip1_LanguageUI_Indonesian.Checked = True
            Case "Italian"
                MainForm_MenuStrip1_LanguageUI_Italian.Checked = True
            Case "Japanese"
                MainForm_MenuStrip1_LanguageUI_Japanese.Checked = True
            Case "Korean"
                MainForm_MenuStrip1_LanguageUI_Korean.Checked = True
            Case "Latvian"
                MainForm_MenuStrip1_LanguageUI_Latvian.Checked = True
            Case "Lithuanian"
                MainForm_MenuStrip1_LanguageUI_Lithuanian.Checked = True
            Case "Norwegian"
                MainForm_MenuStrip1_LanguageUI_Norwegian.Checked = True
            Case "Polish"
                MainForm_MenuStrip1_LanguageUI_Polish.Checked = True
            Case "Portuguese"
                MainForm_MenuStrip1_LanguageUI_Portuguese.Checked = True
            Case "Romanian"
                MainForm_MenuStrip1_LanguageUI_Romanian.Checked = True
            Case "Russian"
                MainForm_MenuStrip1_LanguageUI_Russian.Checked = True
            Case "Slovak"
                MainForm_MenuStrip1_LanguageUI_Slovak.Checked = True
            Case "Slovenian"
                MainForm_MenuStrip1_LanguageUI_Slovenian.Checked = True
            Case "Spanish"
                MainForm_MenuStrip1_LanguageUI_Spanish.Checked = True
            Case "Swedish"
                MainForm_MenuStrip1_LanguageUI_Swedish.Checked = True
            Case "Ukrainian"
                MainForm_MenuStrip1_LanguageUI_Ukrainian.Checked = True
            Case Else
                ' An unrecognised name is replaced with English before loading, so a stored
                ' setting such as "Klingon" still loads UIEnglish.lng.
                MainControlsSet.UILanguageName_String = "English"
                MainForm_MenuStrip1_LanguageUI_English.Checked = True

        End Select
        LanguageUIReadFile(MainControlsSet.UILanguageName_String, AppLatinName_Str)
    End Sub

    Public Sub LanguageUIReadFile(UILanguage_Str As String, LatinName_Str As String)
        ' Builds the path as StartupPath\Language\UI<name>.lng. For example, "German" becomes
        ' ...\Language\UIGerman.lng.
        LanguageUIFile_Str = Application.StartupPath & "\Language\UI" & UILanguage_Str & ".lng"
        If Not System.IO.File.Exists(LanguageUIFile_Str) Then
            ' A missing file falls back to UISChinese.lng for "TingWangYe" and to UIEnglish.lng
            ' for every other app. The stored language name changes with it.
            If LatinName_Str = "TingWangYe" Then
                MainControlsSet.UILanguageName_String = "SChinese"
                LanguageUIFile_Str = Application.StartupPath & "\Language\UISChinese.lng"
            Else
                MainControlsSet.UILanguageName_String = "English"
                LanguageUIFile_Str = Application.StartupPath & "\Language\UIEnglish.lng"
                ' The menu is re-ticked only on the English path, because the "TingWangYe" app
                ' already has its language menu hidden.
                UncheckLanguageUIMenu()
                MainForm_MenuStrip1_LanguageUI_English.Checked = True
            End If
        End If
        ' The fallback file can be missing too. In that case the user may choose to download a new
        ' version, and the app exits either way.
        If Not System.IO.File.Exists(LanguageUIFile_Str) Then
            If MessageBox.Show(MainForm_LanguageUIReadFile_Msg_Str, MyApp.Msg_BoxTitle_String, System.Windows.Forms.MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then GoToDownloadNewVersion()
            ExitThisApp()
            ' Returning here stops the read below from running against a file that does not exist,
            ' even if ExitThisApp returns.
            Exit Sub
        End If
        Dim i_Index As Integer

        ' Entries are stored from index 1, so line n of the file lands in z(n). For example, the
        ' third line of the file becomes z(3), and z(0) is not written here.
        i_Index = 1
        ' The file is read as UTF-16 (System.Text.Encoding.Unicode), so language files must be
        ' saved in that encoding.
        Dim mySR1 As New StreamReader(LanguageUIFile_Str, System.Text.Encoding.Unicode)
        ''定义读取流
        Do While mySR1.Peek() > 0
            z(i_Index) = mySR1.ReadLine
            i_Index = i_Index + 1
        Loop
        mySR1.Close()
        mySR1 = Nothing
        ' Language is called only after z has been filled, so it sees the entries of the file just
        ' read.
        Language()
    End Sub


End Class
