Imports belnelor

' The tray menu and the command-line codes (jobs 17, 19).
Public Class TrayMenuTests

    <Fact>
    Public Sub RightClickOnTheTrayIconOpensTheMenuWithTheCurrentCaptions()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        GetType(MainForm).GetMethod("AppNotifyIcon_MouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form, New Object() {Form.AppNotifyIcon, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)})
        Dim Tray As FormTrayMenu = MainFormTests.Forms.FormTrayMenu
        MainFormTests.Pump(Function() Tray.Visible, 10)
        Assert.Equal(Form.ButtonSpeak.Text, Tray.ButtonSpeak.Text)
        Assert.Equal("(&E)" & Form.MainForm_MenuStrip1_File_Exit.Text, Tray.ButtonExit.Text)
        Assert.Equal("(&K)" & Form.MainForm_MenuStrip1_Settings_SetAlarmClock.Text, Tray.ButtonSayTime.Text)
        ' With no alarm sounding, the alarm button opens the alarm settings.
        Tray.ButtonSayTime.PerformClick()
        MainFormTests.Pump(Function() MainFormTests.Forms.FormSetAlarmClock.Visible, 10)
        Assert.True(MainFormTests.Forms.FormSetAlarmClock.Visible)
        MainFormTests.Forms.FormSetAlarmClock.Close()
    End Sub

    <Fact>
    Public Sub CodeNinetyNineRemovesTheRegistryEntries()
        ' The user's registry after a normal start is copied, so that this test's own stays.
        MainFormTests.ShownMainForm()
        Dim Home_String As String = Path.Combine(Path.GetTempPath(), "home" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Home_String)
        Process.Start("cp", "-r """ & Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".mono") & """ """ & Home_String & "/""").WaitForExit()
        Dim UserKeys_String As String = Path.Combine(Home_String, ".mono/registry/CurrentUser/software/galtezo")
        Assert.True(Directory.Exists(UserKeys_String))
        Dim Program_ProcessStartInfo As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "belnelor.exe") & """ 215C16F7337A4F609D5B36E09D06A915_99")
        Program_ProcessStartInfo.UseShellExecute = False
        Program_ProcessStartInfo.EnvironmentVariables("HOME") = Home_String
        Dim Program_Process As Process = Process.Start(Program_ProcessStartInfo)
        Assert.True(Program_Process.WaitForExit(60000))
        Assert.False(Directory.Exists(UserKeys_String))
        Assert.False(Directory.Exists("/etc/mono/registry/LocalMachine/software/galtezo"))
    End Sub
End Class
