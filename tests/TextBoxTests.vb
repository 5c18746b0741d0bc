Imports belnelor

' Open, edit commands, font and back colour, auto start.
Public Class TextBoxTests

    ''' <summary>
    ''' Calls a private, parameterless MainForm method by name on the program's own main form.
    ''' </summary>
    Private Shared Sub CallMainForm(ByVal Name_String As String)
        GetType(MainForm).GetMethod(Name_String, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainFormTests.Forms.MainForm, Nothing)
    End Sub

    <Fact>
    Public Sub TextFilesAreReadInTheirEncoding()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        Dim File_String As String = Path.GetTempFileName()
        Dim Text_String As String = "朗读 text 123"
        ' The bytes are written without a byte order mark, so the code alone decides how they are
        ' read: 4 with UTF-8, 2 with little-endian UTF-16, 3 with big-endian UTF-16.
        File.WriteAllBytes(File_String, New System.Text.UTF8Encoding(False).GetBytes(Text_String))
        Assert.Equal(Text_String, Form.ReadTextFile(File_String, 4))
        File.WriteAllBytes(File_String, New System.Text.UnicodeEncoding(False, False).GetBytes(Text_String))
        Assert.Equal(Text_String, Form.ReadTextFile(File_String, 2))
        File.WriteAllBytes(File_String, New System.Text.UnicodeEncoding(True, False).GetBytes(Text_String))
        Assert.Equal(Text_String, Form.ReadTextFile(File_String, 3))
        ' A byte order mark decides over the chosen encoding.
        File.WriteAllText(File_String, Text_String, System.Text.Encoding.Unicode)
        Assert.Equal(Text_String, Form.ReadTextFile(File_String, 4))
        File.Delete(File_String)
    End Sub

    <Fact>
    Public Sub EditCommandsActOnTheBox()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        Form.TextBox1.Text = "one two"
        Form.TextBox1.Select(0, 4)
        ' Cutting the first four characters, "one " with its space, leaves "two"; pasting at
        ' position 3 appends it, giving "twoone ".
        Form.MainForm_MenuStrip1_File_Cut.PerformClick()
        Assert.Equal("two", Form.TextBox1.Text)
        Form.TextBox1.Select(3, 0)
        Form.MainForm_MenuStrip1_File_Paste.PerformClick()
        Assert.Equal("twoone ", Form.TextBox1.Text)
        Form.ToolStripMenuItem_SelectAll.PerformClick()
        ' Select all covers all seven characters of "twoone ".
        Assert.Equal(7, Form.TextBox1.SelectionLength)
        Form.ToolStripMenuItem_Delete.PerformClick()
        Assert.Equal("", Form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub FontAndBackColourAreKept()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        MainControlsSet.FontName_String = "DejaVu Serif"
        MainControlsSet.FontSize_Single = 13
        MainControlsSet.TextBackColor_Color = System.Drawing.Color.FromArgb(255, 10, 20, 30)
        CallMainForm("SaveMainControlsSet")
        ' The name is cleared after saving, so the assertions prove that Load reads the stored
        ' values back and does not just keep what is in memory.
        MainControlsSet.FontName_String = ""
        CallMainForm("LoadMainControlsSet")
        Assert.Equal("DejaVu Serif", Form.TextBox1.Font.Name)
        Assert.Equal(13.0F, Form.TextBox1.Font.Size)
        Assert.Equal(System.Drawing.Color.FromArgb(255, 10, 20, 30).ToArgb, Form.TextBox1.BackColor.ToArgb)
    End Sub

    <Fact>
    Public Sub AutoStartAddsAndRemovesTheRunValue()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        Dim Run_String As String = "Software\Microsoft\Windows\CurrentVersion\Run"
        ' Auto start is turned off first if it is on, so the next click always adds the value.
        If Form.MainForm_MenuStrip1_Settings_AutoStart.Checked Then Form.MainForm_MenuStrip1_Settings_AutoStart.PerformClick()
        Form.MainForm_MenuStrip1_Settings_AutoStart.PerformClick()
        ' The Run value must hold the program's executable path; the second click removes it
        ' again.
        Assert.Contains(Application.ExecutablePath, CStr(Registry.CurrentUser.OpenSubKey(Run_String).GetValue(AppLatinName_Str)))
        Form.MainForm_MenuStrip1_Settings_AutoStart.PerformClick()
        Assert.Null(Registry.CurrentUser.OpenSubKey(Run_String).GetValue(AppLatinName_Str))
    End Sub
End Class
