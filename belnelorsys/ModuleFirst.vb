' Reads a program path stored under a GalteZo registry key and starts that program hidden, passing
' along this program's own command-line arguments.
Imports Microsoft.Win32
Module ModuleFirst
    Sub Main()
        ' Any runtime error jumps to errout, which ends the program without a message.
        On Error GoTo errout


        Dim OS_Bit_Short As Short
        Dim KeyPath_String As String
        Dim sReg As String
        ' The Wow6432Node key exists only on 64-bit Windows, so whether it opens decides which
        ' GalteZo key path is read.
        Dim regx As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\Microsoft", False)
        If regx Is Nothing Then
            OS_Bit_Short = 32
        Else
            OS_Bit_Short = 64
            regx.Close()
        End If
        Select Case OS_Bit_Short
            Case 64
                KeyPath_String = "SOFTWARE\Wow6432Node\GalteZo"
            Case Else
                KeyPath_String = "SOFTWARE\GalteZo"
        End Select

        Dim regLM As RegistryKey = Registry.LocalMachine.OpenSubKey(KeyPath_String, False)
        ' 检查是否已经注册
        If regLM Is Nothing Then Exit Sub

        sReg = ""
        ' A missing MainExeFile value leaves sReg as Nothing, so the Length check below raises an
        ' error and control goes to errout.
        sReg = regLM.GetValue("MainExeFile")
        regLM.Close()

        If sReg.Length < 18 Then Exit Sub
        ' Nothing is launched when no arguments were given.
        If (Trim(Command$).Length < 1) Then
            Exit Sub
        End If
        If System.IO.File.Exists(sReg) Then
            Shell(sReg & " " & Trim(Command$), AppWinStyle.Hide)
        Else
            MsgBox("Can not find GalteZo main application, please re-install GalteZo", MsgBoxStyle.Exclamation, "BelneLor")

        End If
        End


errout: End

    End Sub

End Module
