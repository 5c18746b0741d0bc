Imports belnelor

' The tray menu and the command-line codes.
Public Class TrayMenuTests

    <Fact>
    Public Sub RightClickOnTheTrayIconOpensTheMenuWithTheCurrentCaptions()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        ' The private handler is called through reflection with right-button event data: one click
        ' at 0,0 with no wheel delta.
        GetType(MainForm).GetMethod("AppNotifyIcon_MouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form, New Object() {Form.AppNotifyIcon, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)})
        Dim Tray As FormTrayMenu = MainFormTests.Forms.FormTrayMenu
        MainFormTests.Pump(Function() Tray.Visible, 10)
        Assert.Equal(Form.ButtonSpeak.Text, Tray.ButtonSpeak.Text)
        ' Tray captions copy the main menu's text with an access-key prefix in front: (&E) for
        ' Exit and (&K) for the alarm.
        Assert.Equal("(&E)" & Form.MainForm_MenuStrip1_File_Exit.Text, Tray.ButtonExit.Text)
        Assert.Equal("(&K)" & Form.MainForm_MenuStrip1_Settings_SetAlarmClock.Text, Tray.ButtonSayTime.Text)
        ' With no alarm sounding, the alarm button opens the alarm settings.
        Tray.ButtonSayTime.PerformClick()
        ' Messages are pumped until the alarm settings form shows, with a limit of 10.
        MainFormTests.Pump(Function() MainFormTests.Forms.FormSetAlarmClock.Visible, 10)
        Assert.True(MainFormTests.Forms.FormSetAlarmClock.Visible)
        MainFormTests.Forms.FormSetAlarmClock.Close()
    End Sub

    <Fact>
    Public Sub CodeNinetyNineRemovesTheRegistryEntries()
        ' The user's and the machine's registry after a normal start are copied, so that this
        ' test process's own (and its registry cache) stay as they are.
        MainFormTests.ShownMainForm()
        ' The install info the start wrote, again, in case another test took it away.
        CInstallSet32.AppInfo_RegWrite()
        Dim Home_String As String = Path.Combine(Path.GetTempPath(), "home" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Home_String)
        ' Mono keeps the user registry under HOME/.mono and the machine registry at
        ' MONO_REGISTRY_PATH, so both are copied into a new home, and the child process is pointed
        ' at those copies.
        Process.Start("cp", "-r """ & Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".mono") & """ """ & Home_String & "/""").WaitForExit()
        Process.Start("cp", "-r """ & Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH") & """ """ & Home_String & "/machine""").WaitForExit()
        Dim UserKeys_String As String = Path.Combine(Home_String, ".mono/registry/CurrentUser/software/galtezo")
        Dim MachineKeys_String As String = Path.Combine(Home_String, "machine/LocalMachine/software/galtezo")
        ' The program's key folders must exist in the copies before the run, so that their removal
        ' can be seen afterwards.
        Assert.True(Directory.Exists(UserKeys_String))
        Assert.True(Directory.Exists(MachineKeys_String))
        ' Runs the program under Mono with this test's code argument, against the copied
        ' registries.
        Dim Program_ProcessStartInfo As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "belnelor.exe") & """ 215C16F7337A4F609D5B36E09D06A915_99")
        Program_ProcessStartInfo.UseShellExecute = False
        Program_ProcessStartInfo.EnvironmentVariables("HOME") = Home_String
        Program_ProcessStartInfo.EnvironmentVariables("MONO_REGISTRY_PATH") = Path.Combine(Home_String, "machine")
        Dim Program_Process As Process = Process.Start(Program_ProcessStartInfo)
        ' The program must exit within 60 seconds, and both key folders must be gone by then.
        Assert.True(Program_Process.WaitForExit(60000))
        Assert.False(Directory.Exists(UserKeys_String))
        Assert.False(Directory.Exists(MachineKeys_String))
    End Sub
    <Fact>
    Public Sub GaltezoTmpFileIsReadAloudAndDeleted()
        Dim Home_String As String = Path.Combine(Path.GetTempPath(), "home" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Home_String)
        Dim File_String As String = Path.Combine(Home_String, "notegaltezo.tmp")
        File.WriteAllText(File_String, "Words from a page.")
        Dim Program_ProcessStartInfo As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "belnelor.exe") & """ " & File_String)
        Program_ProcessStartInfo.UseShellExecute = False
        ' HOME, TMPDIR and the sound folder all point at the new home, so the .wav output and the
        ' passed file share one folder.
        For Each Name_String As String In {"HOME", "TMPDIR", "BELNELOR_SOUND_DIR"}
            Program_ProcessStartInfo.EnvironmentVariables(Name_String) = Home_String
        Next
        Program_ProcessStartInfo.EnvironmentVariables("MONO_REGISTRY_PATH") = Path.Combine(Home_String, "machine")
        Dim Program_Process As Process = Process.Start(Program_ProcessStartInfo)
        ' The test waits until a .wav appears, then kills the program instead of waiting for it to
        ' exit.
        MainFormTests.Pump(Function() Directory.GetFiles(Home_String, "*.wav").Length > 0, 60)
        Program_Process.Kill()
        Assert.NotEmpty(Directory.GetFiles(Home_String, "*.wav"))
        ' By the time speech was written, the passed file must already be deleted.
        Assert.False(File.Exists(File_String))
    End Sub

    <Fact>
    Public Sub InstallingGuideOfCodeZeroClearsOnlyTheProgramsTmpFolder()
        MainFormTests.ShownMainForm()
        Dim Work_String As String = Path.Combine(Path.GetTempPath(), "work" & Guid.NewGuid.ToString("N"))
        ' There are two tmp folders: one under a work folder made the current directory, and one
        ' under the startup path. Only the startup one may be removed by the guide.
        Directory.CreateDirectory(Path.Combine(Work_String, "tmp"))
        Directory.CreateDirectory(Path.Combine(Application.StartupPath, "tmp"))
        Dim Kept_String As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = Work_String
        Dim Guide As New FormInstallingShow
        Guide.Show()
        ' The current directory is restored right after Show, so later tests keep their own.
        Environment.CurrentDirectory = Kept_String
        Guide.Dispose()
        Assert.True(Directory.Exists(Path.Combine(Work_String, "tmp")))
        Assert.False(Directory.Exists(Path.Combine(Application.StartupPath, "tmp")))
    End Sub

    <Fact>
    Public Sub CodeOneShowsOnlyTheVoicePopupAndKeepsTheChoice()
        Dim Home_String As String = Path.Combine(Path.GetTempPath(), "home" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Home_String)
        Dim Program_ProcessStartInfo As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "belnelor.exe") & """ 215C16F7337A4F609D5B36E09D06A915_01")
        Program_ProcessStartInfo.UseShellExecute = False
        Program_ProcessStartInfo.EnvironmentVariables("HOME") = Home_String
        Dim Program_Process As Process = Process.Start(Program_ProcessStartInfo)
        ' The user picks the last voice of the popup with the keyboard.
        Dim Search_Process As Process
        ' The window search is tried up to 100 times, 300 ms apart; exit code 0 means a window
        ' titled exactly "Select Voice" was found.
        For i As Integer = 1 To 100
            Search_Process = Process.Start(New ProcessStartInfo("xdotool", "search --name ""^Select Voice$""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Search_Process.WaitForExit()
            If Search_Process.ExitCode = 0 Then Exit For
            Threading.Thread.Sleep(300)
        Next
        Threading.Thread.Sleep(1000)
        ' End moves to the last voice in the popup and Return confirms it.
        Process.Start(New ProcessStartInfo("xdotool", "key End Return") With {.UseShellExecute = False}).WaitForExit()
        Assert.True(Program_Process.WaitForExit(30000))
        ' The saved values must contain 51, and no main controls key may be written, showing that
        ' only the voice choice was stored.
        Dim Choice_String As String = File.ReadAllText(Path.Combine(Home_String, ".mono/registry/CurrentUser/software/galtezo/mainttsset/values.xml"))
        Assert.Contains(">51<", Choice_String)
        Assert.False(Directory.Exists(Path.Combine(Home_String, ".mono/registry/CurrentUser/software/galtezo/maincontrolsset")))
    End Sub
End Class
