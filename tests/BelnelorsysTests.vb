' The launcher, run as a user starts it, with the machine registry (Mono's) set up.
Public Class BelnelorsysTests

    Private Function RunLauncher(ByVal Arguments_String As String) As Process
        ' The launcher from the test output folder is run under mono with the arguments passed on
        ' unchanged; the caller decides whether to wait for it.
        Dim Launcher_ProcessStartInfo As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "belnelorsys.exe") & """ " & Arguments_String)
        Launcher_ProcessStartInfo.UseShellExecute = False
        Return Process.Start(Launcher_ProcessStartInfo)
    End Function

    <Fact>
    Public Sub StartsTheInstalledProgramWithItsArguments()
        ' With no key at all, the launcher must exit by itself within 30 s. The False lets the
        ' deletion pass when the key is not there.
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\GalteZo", False)
        Dim Launcher_Process As Process = RunLauncher("hello")
        Assert.True(Launcher_Process.WaitForExit(30000))

        Dim Folder_String As String = Path.Combine(Path.GetTempPath(), "launcher" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder_String)
        Dim Program_String As String = Path.Combine(Folder_String, "installed-program.sh")
        Dim Key_RegistryKey As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\GalteZo")
        ' MainExeFile names a script that is not yet on disk.
        Key_RegistryKey.SetValue("MainExeFile", Program_String)
        Key_RegistryKey.Close()
        ' The program is missing: the launcher shows its message and waits for the user.
        Launcher_Process = RunLauncher("hello")
        ' Still running after 5 s shows that it is waiting on its message.
        Assert.False(Launcher_Process.WaitForExit(5000))
        Launcher_Process.Kill()

        ' The script writes the arguments it was given to arguments.txt in the same folder.
        File.WriteAllText(Program_String, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & Folder_String & "/arguments.txt""" & vbLf)
        Process.Start("chmod", "+x """ & Program_String & """").WaitForExit()
        Launcher_Process = RunLauncher("hello world")
        Assert.True(Launcher_Process.WaitForExit(30000))
        Dim Arguments_String As String = Path.Combine(Folder_String, "arguments.txt")
        ' The launcher may exit before the program it started has written its file, so the test
        ' polls up to 50 × 200 ms = 10 s.
        For i As Integer = 1 To 50
            If File.Exists(Arguments_String) Then Exit For
            Threading.Thread.Sleep(200)
        Next
        ' "hello world" reaches the program as two arguments, and echo joins them with one space.
        Assert.Equal("hello world", File.ReadAllText(Arguments_String).Trim())
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\GalteZo", False)
    End Sub
End Class
