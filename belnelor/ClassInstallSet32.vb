' Adds and removes the program's Windows registry entries: install info under HKLM, per-user
' settings under HKCU, IE toolbar buttons, IE right-click menu items and Explorer context-menu
' verbs. AppInfo_RegWrite writes the install key only when that key is missing, then calls the
' three other write methods, so on a first run all entries are written together. Each RegDel
' method removes the keys that its matching RegWrite adds. HKLM paths follow OS_Bit_UInt16: 32
' uses SOFTWARE directly and 64 names the Wow6432Node branch explicitly. Most methods run under On
' Error Resume Next, so a missing key or a denied write skips only that step.
Imports Microsoft.Win32


Public Class ClassInstallSet32


    Private WordPerfect_WCM_path_String As String
    Private WordPerfect_WPT_path_String As String
    ''' <summary>
    ''' VB array bounds are upper indices, so this holds 5 strings, indices 0 to 4.
    ''' </summary>
    Private WordPerfectMacroPath13_String(4) As String
    ''' <summary>
    ''' Two-dimensional, 4 by 5 entries (indices 0-3 by 0-4).
    ''' </summary>
    Private WordPerfectMacroPath10_11_12_String(3, 4) As String
    ''' <summary>
    ''' Two-dimensional, 11 by 5 entries (indices 0-10 by 0-4).
    ''' </summary>
    Private WordPerfectMacroPath9_String(10, 4) As String

    Public Sub New()
        MyBase.New()

    End Sub

    Public Sub AppInfo_RegDel()
        ' A missing key makes DeleteSubKey throw; Resume Next skips just that call, so the removal
        ' also works after a partial install.
        On Error Resume Next



        ' DeleteSubKey refuses a key that still has subkeys, so every child is deleted before
        ' Software\GalteZo. A new settings subkey must be added to this list, or the parent
        ' delete fails silently.
        Registry.CurrentUser.DeleteSubKey("Software\GalteZo\MainControlsSet")
        Registry.CurrentUser.DeleteSubKey("Software\GalteZo\MainFormSet")
        Registry.CurrentUser.DeleteSubKey("Software\GalteZo\MainTTSset")

        Registry.CurrentUser.DeleteSubKey("Software\GalteZo\SetalarmClock")
        Registry.CurrentUser.DeleteSubKey("Software\GalteZo\WaveToMp3")
        Registry.CurrentUser.DeleteSubKey("Software\GalteZo\SlideSpeak")
        Registry.CurrentUser.DeleteSubKey("Software\GalteZo\BatchText2SoundFiles")
        Registry.CurrentUser.DeleteSubKey("Software\GalteZo\ToFileTmp")
        Registry.CurrentUser.DeleteSubKey("Software\GalteZo\ToFilesTmp")
        Registry.CurrentUser.DeleteSubKey("Software\GalteZo\SpeakFilesList")

        Registry.CurrentUser.DeleteSubKey("Software\GalteZo")

        ' Only 32 and 64 remove the HKLM install key; any other value leaves HKLM untouched. On
        ' 64-bit the 32-bit view is addressed by naming Wow6432Node in the path.
        Select Case OS_Bit_UInt16
            Case 32
                Registry.LocalMachine.DeleteSubKey("Software\GalteZo")
            Case 64
                Registry.LocalMachine.DeleteSubKey("Software\Wow6432Node\GalteZo")
        End Select

    End Sub

    ''' <summary>
    ''' Writes install info to HKLM, which normally needs administrator rights, and the IE toolbar,
    ''' IE menu and Explorer entries, when the install key is created. Errors are ignored.
    ''' </summary>
    Public Sub AppInfo_RegWrite()

        ' Without administrator rights, CreateSubKey fails under HKLM; Resume Next then lets the
        ' method finish without writing anything.
        On Error Resume Next


        Dim AppInfo_RegKeyString As String = ""
        ' Picks the same HKLM path that AppInfo_RegDel removes, so the two must change together.
        Select Case OS_Bit_UInt16
            Case 32
                AppInfo_RegKeyString = "SOFTWaRE\GalteZo"
            Case 64
                AppInfo_RegKeyString = "SOFTWaRE\Wow6432Node\GalteZo"
        End Select

        Dim RegK As RegistryKey

        RegK = Registry.LocalMachine.OpenSubKey(AppInfo_RegKeyString)
        ' The values are written only on the run that creates the key; if the key exists, nothing
        ' is refreshed, e.g. a newer AppVersion_String is not stored.
        If RegK Is Nothing Then
            RegK = Registry.LocalMachine.CreateSubKey(AppInfo_RegKeyString)
            RegK.SetValue("Author", Author_String, RegistryValueKind.String)

            RegK.SetValue("CopyRight", MyApp.CopyRight_String, RegistryValueKind.String)

            RegK.SetValue("MainExeFile", MyApp.MainExeFile_String, RegistryValueKind.String)
            RegK.SetValue("MainAppPath", MyApp.MainAppPath_String, RegistryValueKind.String)
            RegK.SetValue("AppVersion", AppVersion_String, RegistryValueKind.String)

            RegK.SetValue("MainAppTitle", MyApp.MainAppTitle_String, RegistryValueKind.String)


            ' The numbers are stored as text, e.g. an OS_Bit_UInt16 of 64 is written as "64".
            RegK.SetValue("OSVersion", CStr(OS_UInt16), RegistryValueKind.String)
            RegK.SetValue("OSBit", CStr(OS_Bit_UInt16), RegistryValueKind.String)
            ' SystemDrive holds only the drive, such as "C:", with no trailing backslash.
            RegK.SetValue("OSSystemDriver", System.Environment.GetEnvironmentVariable("SystemDrive"), RegistryValueKind.String)
            RegK.SetValue("OSSystemDirectory", System.Environment.SystemDirectory, RegistryValueKind.String)
            RegK.SetValue("OSwindir", System.Environment.GetEnvironmentVariable("windir"), RegistryValueKind.String)

            RegK.SetValue("WebSite", MyApp.AppSiteUrl_String, RegistryValueKind.String)
            RegK.SetValue("TextFileToSpeak", "C:\galtezo.tmp", RegistryValueKind.String)

            ' The IE and Explorer entries too: later starts leave them as Options set them.
            IEToolBar_RegWrite()
            ' Each of the three writers replaces its keys with current paths and labels.
            IERightClick_RegWrite()
            TxtFileRightClick_RegWrite()
        End If

        ' Closes whichever key is held, the opened existing one or the newly created one.
        RegK.Close()


    End Sub

    ''' <summary>
    ''' Removes only the two MenuExt keys named by the class constants; the older fixed-name entries
    ''' are removed by IERightClick_RegWrite.
    ''' </summary>
    Public Sub IERightClick_RegDel()
        On Error Resume Next

        Registry.CurrentUser.DeleteSubKey("Software\Microsoft\Internet Explorer\MenuExt\" & ClassInstallSet32_Reg_RightClickMenu_Speak_Str)
        Registry.CurrentUser.DeleteSubKey("Software\Microsoft\Internet Explorer\MenuExt\" & ClassInstallSet32_Reg_RightClickMenu_Stop_Str)

    End Sub

    ''' <summary>
    ''' This method has no error handler, so an error goes back to the caller; under
    ''' AppInfo_RegWrite's Resume Next, the caller continues with its next call.
    ''' </summary>
    Public Sub IERightClick_RegWrite()


        ''' ---------------------------------------------------------------
        ''' For installing GalteZo in Internet Explorer Right click menu part.

        Dim IERightClick_RegK As RegistryKey

        ' Writes the OS values to the per-user key, which AppInfo_RegDel deletes only after its
        ' listed children.
        IERightClick_RegK = Registry.CurrentUser.CreateSubKey("Software\GalteZo")
        IERightClick_RegK.SetValue("OSVersion", CStr(OS_UInt16), RegistryValueKind.String)
        IERightClick_RegK.SetValue("OSBit", CStr(OS_Bit_UInt16), RegistryValueKind.String)

        IERightClick_RegK.Close()


        ' CreateSubKey opens the key when it already exists, so repeated installs overwrite values
        ' instead of failing.
        IERightClick_RegK = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Internet Explorer\MenuExt\" & ClassInstallSet32_Reg_RightClickMenu_Speak_Str)

        ' The default value of a MenuExt key is the page IE runs when the menu item is clicked.
        IERightClick_RegK.SetValue("", MyApp.MainAppPath_String & "\IESpeak.htm")
        IERightClick_RegK.Close()
        ' Opens the same key again, so the page path and the contexts value land in one key.
        IERightClick_RegK = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Internet Explorer\MenuExt\" & ClassInstallSet32_Reg_RightClickMenu_Speak_Str)
        ' A contexts value of 16 (0x10) limits the item to text selections, so the Speak item
        ' shows only over selected text.
        IERightClick_RegK.SetValue("contexts", 16, RegistryValueKind.DWord)
        IERightClick_RegK.Close()


        ''' ---------------------------------------------------------------
        ''' For installing "Stop GalteZo speaking" in Internet Explorer Right click menu part.

        IERightClick_RegK = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Internet Explorer\MenuExt\" & ClassInstallSet32_Reg_RightClickMenu_Stop_Str)

        ' The Stop item gets no contexts value, so IE uses its default set of menus.
        IERightClick_RegK.SetValue("", MyApp.MainAppPath_String & "\IEStop.htm")
        IERightClick_RegK.Close()

        ''' ---------------------------------------------------------------

        Registry.CurrentUser.DeleteSubKey("Software\Microsoft\Internet Explorer\MenuExt\Speak by GalteZo", False)
        ' Removes entries stored under these fixed menu names, where they exist.
        Registry.CurrentUser.DeleteSubKey("Software\Microsoft\Internet Explorer\MenuExt\Stop GalteZo speaking", False)

    End Sub

    ''' <summary>
    ''' The four GUIDs must match the ones IEToolBar_RegWrite creates, or buttons are left behind.
    ''' </summary>
    Public Sub IEToolBar_RegDel()
        On Error Resume Next

        Select Case OS_Bit_UInt16
            Case 32

                Registry.LocalMachine.DeleteSubKey("SOFTWaRE\Microsoft\Internet Explorer\Extensions\{03B5D444-9D5C-4361-aaB5-F81F37F0F704}")
                Registry.LocalMachine.DeleteSubKey("SOFTWaRE\Microsoft\Internet Explorer\Extensions\{489BD066-48C3-4C2B-92a6-9311462429F3}")
                Registry.LocalMachine.DeleteSubKey("SOFTWaRE\Microsoft\Internet Explorer\Extensions\{6F193B8E-2aD2-44CE-93a7-DB3E042589ED}")
                Registry.LocalMachine.DeleteSubKey("SOFTWaRE\Microsoft\Internet Explorer\Extensions\{C14815F2-50BC-4F98-8D78-401BCC828a5F}")

            Case 64

                Registry.LocalMachine.DeleteSubKey("SOFTWaRE\Wow6432Node\Microsoft\Internet Explorer\Extensions\{03B5D444-9D5C-4361-aaB5-F81F37F0F704}")
                Registry.LocalMachine.DeleteSubKey("SOFTWaRE\Wow6432Node\Microsoft\Internet Explorer\Extensions\{489BD066-48C3-4C2B-92a6-9311462429F3}")
                Registry.LocalMachine.DeleteSubKey("SOFTWaRE\Wow6432Node\Microsoft\Internet Explorer\Extensions\{6F193B8E-2aD2-44CE-93a7-DB3E042589ED}")
                Registry.LocalMachine.DeleteSubKey("SOFTWaRE\Wow6432Node\Microsoft\Internet Explorer\Extensions\{C14815F2-50BC-4F98-8D78-401BCC828a5F}")

        End Select

    End Sub

    ''' <summary>
    ''' Both branches write the same four buttons and differ only in the Wow6432Node prefix, so a
    ''' change to one button must be made in both branches and in IEToolBar_RegDel.
    ''' </summary>
    Public Sub IEToolBar_RegWrite()

        On Error Resume Next

        Select Case OS_Bit_UInt16

            Case 32

                Dim RegK As RegistryKey

                ' Each button gets its own GUID key; ButtonText, the icons and the Script page
                ' give its label, image and action.
                RegK = Registry.LocalMachine.CreateSubKey("SOFTWaRE\Microsoft\Internet Explorer\Extensions\{03B5D444-9D5C-4361-aaB5-F81F37F0F704}")
                RegK.SetValue("ButtonText", ClassInstallSet32_Reg_IEToolBar_Speak_Str)
                ' All four buttons share this CLSID and differ only in the Script page each one
                ' runs.
                RegK.SetValue("CLSID", "{1FBa04EE-3024-11D2-8F1F-0000F87aBD16}")

                ' "Yes" puts the button on the toolbar without the user adding it.
                RegK.SetValue("Default Visible", "Yes")

                ' HotIcon and Icon use the same file, so the button looks the same whether or not
                ' the mouse is over it.
                RegK.SetValue("HotIcon", MyApp.MainAppPath_String & "\speakbegin.ico")
                RegK.SetValue("Icon", MyApp.MainAppPath_String & "\speakbegin.ico")

                RegK.SetValue("Script", MyApp.MainAppPath_String & "\IESpeak.htm")


                RegK.Close()

                RegK = Registry.LocalMachine.CreateSubKey("SOFTWaRE\Microsoft\Internet Explorer\Extensions\{489BD066-48C3-4C2B-92a6-9311462429F3}")
                RegK.SetValue("ButtonText", ClassInstallSet32_Reg_IEToolBar_SelectVoice_Str)
                RegK.SetValue("CLSID", "{1FBa04EE-3024-11D2-8F1F-0000F87aBD16}")

                RegK.SetValue("Default Visible", "Yes")

                RegK.SetValue("HotIcon", MyApp.MainAppPath_String & "\changevoice.ico")
                RegK.SetValue("Icon", MyApp.MainAppPath_String & "\changevoice.ico")

                ' Points to IEChangVoice.htm, spelled as it stands; the file in MainAppPath_String
                ' must have this name.
                RegK.SetValue("Script", MyApp.MainAppPath_String & "\IEChangVoice.htm")

                RegK.Close()


                RegK = Registry.LocalMachine.CreateSubKey("SOFTWaRE\Microsoft\Internet Explorer\Extensions\{6F193B8E-2aD2-44CE-93a7-DB3E042589ED}")
                RegK.SetValue("ButtonText", ClassInstallSet32_Reg_IEToolBar_Pause_Str)
                RegK.SetValue("CLSID", "{1FBa04EE-3024-11D2-8F1F-0000F87aBD16}")

                RegK.SetValue("Default Visible", "Yes")

                RegK.SetValue("HotIcon", MyApp.MainAppPath_String & "\speakpause.ico")
                RegK.SetValue("Icon", MyApp.MainAppPath_String & "\speakpause.ico")

                RegK.SetValue("Script", MyApp.MainAppPath_String & "\IEPause.htm")

                RegK.Close()

                RegK = Registry.LocalMachine.CreateSubKey("SOFTWaRE\Microsoft\Internet Explorer\Extensions\{C14815F2-50BC-4F98-8D78-401BCC828a5F}")
                RegK.SetValue("ButtonText", ClassInstallSet32_Reg_IEToolBar_Stop_Str)
                RegK.SetValue("CLSID", "{1FBa04EE-3024-11D2-8F1F-0000F87aBD16}")

                RegK.SetValue("Default Visible", "Yes")

                RegK.SetValue("HotIcon", MyApp.MainAppPath_String & "\speakstop.ico")
                RegK.SetValue("Icon", MyApp.MainAppPath_String & "\speakstop.ico")

                RegK.SetValue("Script", MyApp.MainAppPath_String & "\IEStop.htm")

                RegK.Close()

            ' Same four buttons as above, written under the 32-bit view of HKLM.
            Case 64

                Dim RegK As RegistryKey

                RegK = Registry.LocalMachine.CreateSubKey("SOFTWaRE\Wow6432Node\Microsoft\Internet Explorer\Extensions\{03B5D444-9D5C-4361-aaB5-F81F37F0F704}")
                RegK.SetValue("ButtonText", ClassInstallSet32_Reg_IEToolBar_Speak_Str)
                RegK.SetValue("CLSID", "{1FBa04EE-3024-11D2-8F1F-0000F87aBD16}")

                RegK.SetValue("Default Visible", "Yes")

                RegK.SetValue("HotIcon", MyApp.MainAppPath_String & "\speakbegin.ico")
                RegK.SetValue("Icon", MyApp.MainAppPath_String & "\speakbegin.ico")

                RegK.SetValue("Script", MyApp.MainAppPath_String & "\IESpeak.htm")


                RegK.Close()

                RegK = Registry.LocalMachine.CreateSubKey("SOFTWaRE\Wow6432Node\Microsoft\Internet Explorer\Extensions\{489BD066-48C3-4C2B-92a6-9311462429F3}")
                RegK.SetValue("ButtonText", ClassInstallSet32_Reg_IEToolBar_SelectVoice_Str)
                RegK.SetValue("CLSID", "{1FBa04EE-3024-11D2-8F1F-0000F87aBD16}")

                RegK.SetValue("Default Visible", "Yes")

                RegK.SetValue("HotIcon", MyApp.MainAppPath_String & "\changevoice.ico")
                RegK.SetValue("Icon", MyApp.MainAppPath_String & "\changevoice.ico")

                RegK.SetValue("Script", MyApp.MainAppPath_String & "\IEChangVoice.htm")

                RegK.Close()


                RegK = Registry.LocalMachine.CreateSubKey("SOFTWaRE\Wow6432Node\Microsoft\Internet Explorer\Extensions\{6F193B8E-2aD2-44CE-93a7-DB3E042589ED}")
                RegK.SetValue("ButtonText", ClassInstallSet32_Reg_IEToolBar_Pause_Str)
                RegK.SetValue("CLSID", "{1FBa04EE-3024-11D2-8F1F-0000F87aBD16}")

                RegK.SetValue("Default Visible", "Yes")

                RegK.SetValue("HotIcon", MyApp.MainAppPath_String & "\speakpause.ico")
                RegK.SetValue("Icon", MyApp.MainAppPath_String & "\speakpause.ico")

                RegK.SetValue("Script", MyApp.MainAppPath_String & "\IEPause.htm")

                RegK.Close()

                RegK = Registry.LocalMachine.CreateSubKey("SOFTWaRE\Wow6432Node\Microsoft\Internet Explorer\Extensions\{C14815F2-50BC-4F98-8D78-401BCC828a5F}")
                RegK.SetValue("ButtonText", ClassInstallSet32_Reg_IEToolBar_Stop_Str)
                RegK.SetValue("CLSID", "{1FBa04EE-3024-11D2-8F1F-0000F87aBD16}")

                RegK.SetValue("Default Visible", "Yes")

                RegK.SetValue("HotIcon", MyApp.MainAppPath_String & "\speakstop.ico")
                RegK.SetValue("Icon", MyApp.MainAppPath_String & "\speakstop.ico")

                RegK.SetValue("Script", MyApp.MainAppPath_String & "\IEStop.htm")

                RegK.Close()

        End Select


    End Sub


    ''' <summary>
    ''' Each command subkey goes before its parent, because DeleteSubKey fails on a key that still
    ''' has subkeys.
    ''' </summary>
    Public Sub TxtFileRightClick_RegDel()
        On Error Resume Next


        Registry.ClassesRoot.DeleteSubKey("txtfile\shell\GalteZo\command")
        Registry.ClassesRoot.DeleteSubKey("txtfile\shell\GalteZo")

        ' The Stop verb sits under "*", so it is removed from every file type at once.
        Registry.ClassesRoot.DeleteSubKey("*\shell\GalteZoStop\command")
        Registry.ClassesRoot.DeleteSubKey("*\shell\GalteZoStop")


    End Sub


    ''' <summary>
    ''' Like IERightClick_RegWrite, this method has no error handler; writing to HKCR normally needs
    ''' rights that a failed call reports to the caller.
    ''' </summary>
    Public Sub TxtFileRightClick_RegWrite()

        ''' '''''''''''''''''''''''''''''''''''''''''''''''''''
        ''' For installing GalteZo in .TXT file Property Menu

        Dim RegK As RegistryKey


        ' Under txtfile the verb shows only for text files; the key's default value is the menu
        ' label.
        RegK = Registry.ClassesRoot.CreateSubKey("txtfile\shell\GalteZo")
        RegK.SetValue("", ClassInstallSet32_Reg_RightClickMenu_Speak_Str)
        RegK.Close()


        RegK = Registry.ClassesRoot.CreateSubKey("txtfile\shell\GalteZo\command")
        ' Explorer replaces %1 with the path of the clicked file. The program's path is quoted, as it
        ' may hold spaces.
        RegK.SetValue("", """" & MyApp.MainExeFile_String & """ %1")
        RegK.Close()


        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''' For installing stop speaking in every file's Property Menu
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        RegK = Registry.ClassesRoot.CreateSubKey("*\shell\GalteZoStop")
        ' "*" attaches this verb to every file type, not only text files.
        RegK.SetValue("", ClassInstallSet32_Reg_RightClickMenu_Stop_Str)
        RegK.Close()

        RegK = Registry.ClassesRoot.CreateSubKey("*\shell\GalteZoStop\command")
        ' Passes this fixed token instead of %1, so the program gets the token, not the clicked
        ' file's path, and can tell a stop request from a file to speak.
        RegK.SetValue("", """" & MyApp.MainExeFile_String & """ 215C16F7337A4F609D5B36E09D06A915_03")
        RegK.Close()

    End Sub

End Class
