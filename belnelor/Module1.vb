Imports System.Data.OleDb
Imports System.Text
Imports System.Timers
Imports System.Reflection
Imports System.Resources
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Security
Imports System.Security.Permissions
Imports System.Type
Imports System.Runtime

''' <summary>
''' Module members are shared, so each field here is a single process-wide value seen by every form.
''' </summary>
Module Module1


    ''' <summary>
    ''' Voice choice with its volume and rate. For ChangeVoice_TTS_Set, ver_UInt16 selects the table
    ''' in GetWavTextRatio, where only 40 and 51 are recognised.
    ''' </summary>
    Structure TTS_Set
        ''' <summary>
        ''' GetWavTextRatio does not read this field. It compares its own TTSName_Str argument
        ''' instead, so the caller must make that argument agree with the version stored in
        ''' ChangeVoice_TTS_Set.
        ''' </summary>
        Dim name_String As String
        ''' <summary>
        ''' A newly declared TTS_Set holds 0 here. That matches neither 40 nor 51, so
        ''' GetWavTextRatio returns its 10000 fallback until the version is set.
        ''' </summary>
        Dim ver_UInt16 As UInt16
        ''' <summary>
        ''' Unsigned like the version, so it ranges from 0 to 65535 and cannot hold a negative
        ''' value.
        ''' </summary>
        Dim id_UInt16 As UInt16
        ''' <summary>
        ''' Volume and rate are signed, unlike the version and id, so negative values can be stored.
        ''' The structure itself enforces no range on either.
        ''' </summary>
        Dim volume_Integer As Integer
        ''' <summary>
        ''' The ratio lookup ignores this field and reads MainForm.NumericUpDownRate instead. A rate
        ''' kept here therefore affects GetWavTextRatio only when that control shows the same value.
        ''' </summary>
        Dim rate_Integer As Integer
    End Structure

    ''' <summary>
    ''' As a Structure it is copied on every assignment. The module keeps one instance in sTime,
    ''' whose Booleans start False, numbers 0 and strings Nothing until something writes them.
    ''' </summary>
    Structure sTimes
        ''' <summary>
        ''' The three flags are separate Booleans, so any combination can be set at once, including
        ''' all or none; nothing here makes them exclusive.
        ''' </summary>
        Dim isSayEveryHour_Boolean As Boolean
        Dim isSayEveryHalf_Boolean As Boolean
        Dim isSayEveryQuarter_Boolean As Boolean
        ''' <summary>
        ''' The String fields start as Nothing rather than "". VB's = operator treats Nothing as
        ''' equal to "", but calling a String method such as Length on an unassigned field throws a
        ''' NullReferenceException.
        ''' </summary>
        Dim SaySentence_String As String
        Dim SaySentenceHour_String As String
        Dim SaySentenceMinute_String As String
        Dim MusicFile_String As String
        Dim isSayatIntervalsOfSomeMinutes_Boolean As Boolean
        ''' <summary>
        ''' Long gives a far wider range than the Integer fields below. The structure puts no bound
        ''' on it, so 0 or a negative value can be stored.
        ''' </summary>
        Dim SayatIntervalMinutes_Long As Long
        ''' <summary>
        ''' A flag and the value beside it are stored independently, so clearing the flag leaves the
        ''' value in place for the next time the flag is set.
        ''' </summary>
        Dim isSayatMinuteofEveryHour_Boolean As Boolean
        ''' <summary>
        ''' A plain Integer; the structure does not restrict it to any range.
        ''' </summary>
        Dim SayatMinuteOfEveryHour_Integer As Integer
        Dim isSayatTimeEveryDay_Boolean As Boolean
        ''' <summary>
        ''' Both parts are separate Integers with no range check, so a pair such as 25 and 70 is
        ''' storable. Any limit has to come from the code that fills them.
        ''' </summary>
        Dim SayatHourEveryDay_Integer As Integer
        Dim SayatMinuteEveryDay_Integer As Integer
        ''' <summary>
        ''' Unsigned 16-bit, so it cannot go below 0 and tops out at 65535.
        ''' </summary>
        Dim SayatMinuteEveryDayTimes_UInt16 As UInt16
    End Structure

    ''' <summary>
    ''' A Structure like the others, so Form1Set is the single stored copy, and changing a local
    ''' copy of it changes nothing in the module.
    ''' </summary>
    Structure setForm1
        ''' <summary>
        ''' A Short rather than an enumeration type, so the structure accepts any Short value here.
        ''' </summary>
        Dim WindowState_Short As Short
        Dim Visible_Boolean As Boolean
        ''' <summary>
        ''' Left and Top are signed, so negative positions can be stored, such as a window placed
        ''' left of or above the primary screen's origin.
        ''' </summary>
        Dim Left_Integer As Integer
        Dim Top_Integer As Integer
        ''' <summary>
        ''' Width and Height are unsigned. CUInt of a negative number throws OverflowException, and
        ''' converting a value above Integer.MaxValue back to Integer throws as well.
        ''' </summary>
        Dim Width_UInteger As UInteger
        Dim Height_UInteger As UInteger
    End Structure

    ''' <summary>
    ''' Copying MainControlsSet into a local variable copies every field, so edits to that copy
    ''' reach the module field only when it is assigned back.
    ''' </summary>
    Structure setMainForms
        ''' <summary>
        ''' These strings also start as Nothing until a value is assigned.
        ''' </summary>
        Dim Title_String As String
        Dim OpenPath_String As String
        Dim SavePath_String As String
        ''' <summary>
        ''' Plain Integers with no enumeration type, so the structure accepts any value in these
        ''' two.
        ''' </summary>
        Dim OpenFileExt_Integer As Integer
        Dim SaveFileExt_Integer As Integer
        Dim FontName_String As String
        ''' <summary>
        ''' Single matches the em-size type taken by the System.Drawing.Font constructors.
        ''' </summary>
        Dim FontSize_Single As Single
        ''' <summary>
        ''' FontStyle is a flags enumeration, so one value can combine styles, for example Bold Or
        ''' Italic. An unset field is 0, which is FontStyle.Regular.
        ''' </summary>
        Dim Style_FontStyle As FontStyle
        ''' <summary>
        ''' Byte is the type of the gdiCharSet parameter in the Font constructors that accept a
        ''' character set.
        ''' </summary>
        Dim gdiCharSet_Byte As Byte
        ''' <summary>
        ''' An unset Color field is Color.Empty, which is not the same as Color.Black; IsEmpty tells
        ''' the two apart.
        ''' </summary>
        Dim ForeColor_Color As System.Drawing.Color
        Dim TextBackColor_Color As System.Drawing.Color
        Dim BackColor_Color As System.Drawing.Color
        Dim MiddleTextColor_Color As System.Drawing.Color
        Dim BottomTextColor_Color As System.Drawing.Color
        ''' <summary>
        ''' Unsigned 16-bit, ranging from 0 to 65535.
        ''' </summary>
        Dim SpeakTimes_UInt16 As UInt16
        ''' <summary>
        ''' These Boolean settings all start False until assigned.
        ''' </summary>
        Dim Watchclipboard_Boolean As Boolean
        Dim ShutDown_Boolean As Boolean
        Dim ExitApp_Boolean As Boolean
        Dim AutoStart_Boolean As Boolean
        Dim UILanguageName_String As String
        ''' <summary>
        ''' The three UInt16 values carry no enumeration type, so the structure accepts any number
        ''' from 0 to 65535 in them.
        ''' </summary>
        Dim RadioIndexOpenTextFileType_UInt16 As UInt16
        Dim Mp3BitRate_UInt16 As UInt16
        Dim RadioIndexMp3TextEncodingType_UInt16 As UInt16
        ''' <summary>
        ''' Starts False like the other Boolean settings.
        ''' </summary>
        Dim DisableAds_Boolean As Boolean
    End Structure

    ''' <summary>
    ''' UShort and UInt16 are the same type in VB, so the suffix in the name and the declared type
    ''' agree.
    ''' </summary>
    Public OpenMenuMousePosition_UShort As UInt16
    ''' <summary>
    ''' An IntPtr field starts as IntPtr.Zero until a handle is stored in it.
    ''' </summary>
    Public NextClipBoardViewerHWnd_IntPtr As IntPtr
    ''' <summary>
    ''' Starts at 65535, the largest UInt16, while the numeric fields around it start at 0. A test
    ''' for 0 therefore cannot tell whether this one has been set.
    ''' </summary>
    Public TTS4RealTime_UInt16 As UInt16 = 65535

    ''' <summary>
    ''' Both flags start False when the module is first used and are shared by every form.
    ''' </summary>
    Public IsMainFormLoaded_Boolean As Boolean
    Public BatchText2SoundOpened_Boolean As Boolean
    ''' <summary>
    ''' Unsigned, so it starts at 0 and cannot hold a negative value.
    ''' </summary>
    Public ChangeVolRateFrom_UInt32 As UInt32

    ''' <summary>
    ''' Declared without New, so it holds its type's default value until some code assigns an
    ''' instance.
    ''' </summary>
    Public CInstallSet32 As ClassInstallSet32
    ''' <summary>
    ''' A Date field starts at Date.MinValue. Date and DateTime are one type in VB, so this field
    ''' compares and subtracts directly with ConvertStartTime_Date and Now.
    ''' </summary>
    Public AlarmBegin_DateTime As Date
    ''' <summary>
    ''' Like the other String fields, these start as Nothing rather than an empty string.
    ''' </summary>
    Public TestSayTime_String As String
    Public TestBellSoundFile_String As String
    Public SayHour_String As String
    Public SayMinute_String As String
    Public LastSayTime_String As String

    ''' <summary>
    ''' Created by the module's initializer, so one instance serves every caller. If its constructor
    ''' threw, the first access to any member of this module would fail with a
    ''' TypeInitializationException.
    ''' </summary>
    Public Multimedia As New Mmedia
    ''' <summary>
    ''' Each TTS_Set field is a separate value. Assigning one to another copies name, version, id,
    ''' volume and rate, and later changes to either leave the other as it was.
    ''' </summary>
    Public ChangeVoice_TTS_Set As TTS_Set
    Public Form1_TTS_Set As TTS_Set
    Public toFiles_TTS_Set As TTS_Set
    Public toFile_TTS_Set As TTS_Set


    ''' <summary>
    ''' Win32 wait: blocks the calling thread until hHandle is signalled or dwMilliseconds pass.
    ''' Called on the UI thread, it freezes the window for that time.
    ''' </summary>
    Public Declare Function WaitForSingleObject Lib "kernel32" (ByVal hHandle As Integer, ByVal dwMilliseconds As Integer) As Long

    ''' <summary>
    ''' These names carry the same "(TTS5.1)"/"(TTS4.0)" suffixes as the Case labels in
    ''' GetWavTextRatio, so renaming one means renaming the other. Names with no Case there, such as
    ''' the eSpeak entries, get that function's 10000 fallback.
    ''' </summary>
    Public MainForm_AfterInstalledToReadAloud_FreeVoiceName() As String = _
        New String() {"Microsoft Anna - English (United States) (TTS5.1)", _
                      "eSpeak-EN+F2 (TTS5.1)", _
                      "eSpeak-EN-US (TTS5.1)", _
                      "eSpeak-EN (TTS5.1)", _
                      "Microsoft Lili - Chinese (China) (TTS5.1)", _
                      "Microsoft Mary (TTS5.1)", _
                      "Microsoft Mike (TTS5.1)", _
                      "Microsoft Simplified Chinese (TTS5.1)", _
                        "Brutus (TTS4.0)", _
                        "Mary (TTS4.0)", _
                        "Mary (for Telephone) (TTS4.0)", _
                        "Freddy (TTS4.0)", _
                        "Mike (TTS4.0)", _
                        "Mike (for Telephone) (TTS4.0)", _
                        "Sam (TTS4.0)", _
                        "Female Whisper (TTS4.0)", _
                        "Mary in Space (TTS4.0)", _
                        "Mary in Hall (TTS4.0)", _
                        "Mary in Stadium (TTS4.0)", _
                        "RoboSoft Six (TTS4.0)", _
                        "RoboSoft Five (TTS4.0)", _
                        "RoboSoft Four (TTS4.0)", _
                        "Male Whisper (TTS4.0)", _
                        "RoboSoft One (TTS4.0)", _
                        "RoboSoft Two (TTS4.0)", _
                        "RoboSoft Three (TTS4.0)", _
                        "Mike in Hall (TTS4.0)", _
                        "Mike in Stadium (TTS4.0)", _
                        "Mike in Space (TTS4.0)", _
                        "Adult Male #1, American English (TruVoice) (TTS4.0)", _
                        "Adult Male #2, American English (TruVoice) (TTS4.0)", _
                        "Adult Male #3, American English (TruVoice) (TTS4.0)", _
                        "Adult Male #4, American English (TruVoice) (TTS4.0)", _
                        "Adult Male #5, American English (TruVoice) (TTS4.0)", _
                        "Adult Male #6, American English (TruVoice) (TTS4.0)", _
                        "Adult Male #7, American English (TruVoice) (TTS4.0)", _
                        "Adult Male #8, American English (TruVoice) (TTS4.0)", _
                        "Adult Female #1, American English (TruVoice) (TTS4.0)", _
                        "Adult Female #2, American English (TruVoice) (TTS4.0)", _
                        "Adult Female #1 Dutch (L&H) (TTS4.0)", _
                        "Adult Male #1 Dutch (L&H) (TTS4.0)", _
                        "Adult Female #1 British English (L&H) (TTS4.0)", _
                        "Adult Male #1 British English (L&H) (TTS4.0)", _
                        "Adult Female #1 French (L&H) (TTS4.0)", _
                        "Adult Male #1 French (L&H) (TTS4.0)", _
                        "Adult Female #1 German (L&H) (TTS4.0)", _
                        "Adult Male #1 German (L&H) (TTS4.0)", _
                        "Adult Female #1 Italian (L&H) (TTS4.0)", _
                        "Adult Male #1 Italian (L&H) (TTS4.0)", _
                        "Adult Female #1 Japanese (L&H) (TTS4.0)", _
                        "Adult Male #1 Japanese (L&H) (TTS4.0)", _
                        "Adult Female #1 Korean (L&H) (TTS4.0)", _
                        "Adult Male #1 Korean (L&H) (TTS4.0)", _
                        "Adult Female #1 Brazilian Portuguese (L&H) (TTS4.0)", _
                        "Adult Male #1 Brazilian Portuguese (L&H) (TTS4.0)", _
                        "Adult Female #1 Russian (L&H) (TTS4.0)", _
                        "Adult Male #1 Russian (L&H) (TTS4.0)", _
                        "Adult Female #1 Spanish (L&H) (TTS4.0)", _
                        "Adult Male #1 Spanish (L&H) (TTS4.0)"}


    ''' <summary>
    ''' Stored apart from the text, so this count equals T2FTextStr_String.Length only while every
    ''' writer updates both.
    ''' </summary>
    Public T2FTextStr_String As String
    Public T2FTextLen_Integer As Integer
    ''' <summary>
    ''' Both path fields start as Nothing, and nothing in this module derives one from the other.
    ''' </summary>
    Public MP3File_String As String
    Public WavFile_String As String
    ''' <summary>
    ''' A plain Integer; no enumeration limits which values it takes.
    ''' </summary>
    Public OutputFileType_Integer As Integer

    ''' <summary>
    ''' DateTime and Date are the same type, so this field can be subtracted directly from Now or
    ''' from AlarmBegin_DateTime to give a TimeSpan.
    ''' </summary>
    Public ConvertStartTime_Date As DateTime
    ''' <summary>
    ''' Both flags start False. As module fields they are shared by every form and thread that reads
    ''' them.
    ''' </summary>
    Public isToStopConvert As Boolean
    Public isConvertingToWav As Boolean


    ''' <summary>
    ''' Because sTime is a field and not a property, code can assign a member in place, as in
    ''' sTime.SayatIntervalMinutes_Long = 5. A property returning the structure would hand back a
    ''' copy instead.
    ''' </summary>
    Public sTime As sTimes
    ''' <summary>
    ''' Starts False until some code sets it.
    ''' </summary>
    Public isToStopAlarmClock_Boolean As Boolean

    ''' <summary>
    ''' Like sTime, these are fields, so their members can be written in place from any form.
    ''' </summary>
    Public MainControlsSet As setMainForms
    Public Form1Set As setForm1


    ''' <summary>
    ''' Returns the file's length in bytes, or 0 whenever FileLen fails (missing file, bad path, no
    ''' access). A result of 0 therefore does not tell an empty file from an absent one.
    ''' </summary>
    Function myGetFileSize(ByVal tmpFilepathandName_S As String) As Long
        ' On Error GoTo sends any runtime error from the lines below to L0, so no exception leaves
        ' this function.
        On Error GoTo L0
        ' FileLen returns a Long, so files larger than 2 GB still report their full size.
        myGetFileSize = FileLen(tmpFilepathandName_S)
        ' Exit Function keeps a successful call from falling through into L0, which would
        ' overwrite the size with 0.
        Exit Function
L0:
        myGetFileSize = 0
    End Function

    ''' <summary>
    ''' Formats a count of seconds as hh:mm:ss; for example, 3725 gives "01:02:05". Int(lTime / 60)
    ''' floors the floating-point quotient. Hours keep only their last two digits, so 100 hours or
    ''' more wraps: 360000 gives "00:00:00".
    ''' </summary>
    Function GetTimeStr(ByVal lTime As Long) As String
        ' In VB.NET a Dim list with one As clause gives every name that type, so hh, mm and ss are
        ' all Strings.
        Dim hh, mm, ss As String
        ' For 3725, 3725 Mod 60 is 5, and "0" + "5" gives "05". Mod keeps the sign of a negative
        ' count, so -5 produces "-5".
        ss = Right("0" + CStr(lTime Mod 60), 2)
        ' For 3725, 3725 / 60 is 62.08. Int gives 62, and 62 Mod 60 is 2, so mm is "02".
        mm = Right("0" + CStr(Int(lTime / 60) Mod 60), 2)
        ' Hours are not reduced modulo 24, so 90000 seconds gives 25 hours and the text
        ' "25:00:00".
        hh = Right("0" + CStr(Int(lTime / 3600)), 2)
        GetTimeStr = hh + ":" + mm + ":" + ss
    End Function

    ''' <summary>
    ''' Returns the folder part of a path without its trailing backslash: "C:\a\b.txt" gives "C:\a",
    ''' and "C:\x" gives "C:". Only "\" counts as a separator; "/" is not recognised.
    ''' </summary>
    Function GetPathFromFullPath(ByVal tmpStr_S As String) As String

        ' i is read after the loop ends, so it is declared outside the For rather than in it.
        Dim i As Integer
        ' The scan stops at index 1, so a backslash at index 0 is never found. With no backslash,
        ' the loop leaves i at 0 and the result is "". An empty string leaves i at -1, and
        ' Substring throws.
        For i = tmpStr_S.Length - 1 To 1 Step -1
            ' For "C:\a\b.txt" the scan starts at index 9 and first meets a backslash at index 4,
            ' the last one in the path.
            If tmpStr_S.Substring(i, 1) = "\" Then
                Exit For
            End If
        Next i
        ' With i = 4, Substring(0, 4) gives "C:\a". A trailing backslash is found first, so
        ' "C:\a\" also gives "C:\a", and the root "C:\" gives "C:".
        GetPathFromFullPath = tmpStr_S.Substring(0, i)
    End Function


    ''' <summary>
    ''' Maps the full-width digits ０–９ to ASCII 0–9, so "１２３" becomes "123". Every other character,
    ''' including full-width letters and punctuation, is left as it is.
    ''' </summary>
    Function ReplaceChineseDoubleByteNumeric(ByVal tmp_S As String) As String
        ' Replace compares in binary mode by default, so only these exact full-width characters
        ' match.
        tmp_S = Replace(tmp_S, "１", "1")
        tmp_S = Replace(tmp_S, "２", "2")
        tmp_S = Replace(tmp_S, "３", "3")
        tmp_S = Replace(tmp_S, "４", "4")
        tmp_S = Replace(tmp_S, "５", "5")
        tmp_S = Replace(tmp_S, "６", "6")
        tmp_S = Replace(tmp_S, "７", "7")
        tmp_S = Replace(tmp_S, "８", "8")
        tmp_S = Replace(tmp_S, "９", "9")
        ' The order of the ten calls does not matter, because each one produces an ASCII digit
        ' that no later call searches for.
        tmp_S = Replace(tmp_S, "０", "0")
        ' The parameter is ByVal and strings are immutable, so the caller's own variable keeps its
        ' full-width digits; only the returned value is converted.
        ReplaceChineseDoubleByteNumeric = tmp_S
    End Function

    ''' <summary>
    ''' Builds a 12-digit yyMMddHHmmss stamp from the local clock, with the hour in 24-hour form. It
    ''' changes only once a second, so two calls within the same second return the same text. The
    ''' two-digit year keeps chronological sorting only within one century.
    ''' </summary>
    Function GetaUniqueStr() As String
        Dim y As String
        Dim m As String
        Dim d As String
        Dim h As String
        Dim nn As String
        Dim ss As String
        ' Right(..., 2) keeps the last two digits of the four-digit year, so a year ending in 05
        ' gives "05".
        y = Right(CStr(Year(Now)), 2)
        ' Right("00" + n, 2) pads a one-digit value and leaves a two-digit one unchanged; 7 gives
        ' "07" and 12 gives "12".
        m = Right("00" + CStr(Month(Now)), 2)
        d = Right("00" + CStr(Day(Now)), 2)
        ' Hour returns 0 to 23, so afternoon hours appear as 13 to 23 and midnight as "00".
        h = Right("00" + CStr(Hour(Now)), 2)
        nn = Right("00" + CStr(Minute(Now)), 2)
        ss = Right("00" + CStr(Second(Now)), 2)
        ' Six two-digit parts make 12 characters. A time of 9:05:07 supplies "090507" as the last
        ' six.
        GetaUniqueStr = y + m + d + h + nn + ss
    End Function

    ''' <summary>
    ''' Returns a display name for the running Windows version. As side effects it sets
    ''' OS_Bit_UInt16 (32 or 64), OS_UInt16 and isOSVista. On a platform that is neither
    ''' Win32Windows nor Win32NT, or on a 9x system whose major version is not 4, the name is "" and
    ''' OS_UInt16 keeps whatever value it had before.
    ''' </summary>
    Function GetOSVersion() As String
        ' Get the OS version information
        Dim os As OperatingSystem
        ' sName collects the label that is returned, while strname only holds OSFullName for the
        ' edition tests.
        Dim sName As String
        Dim strname As String
        ' The key is used only to test whether the subkey exists; none of its values are read.
        Dim key As Microsoft.Win32.RegistryKey
        ' Treats the presence of HKLM\SOFTWARE\Wow6432Node\Classes as 64-bit Windows and its
        ' absence as 32-bit. The key is opened read-only. Registry paths are not case-sensitive,
        ' so the mixed-case spelling still matches.
        key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWaRE\Wow6432Node\Classes", False)
        ' OpenSubKey returns Nothing for a missing subkey instead of throwing, which is what lets
        ' Nothing stand for 32-bit here.
        If key Is Nothing Then
            OS_Bit_UInt16 = 32
        Else
            OS_Bit_UInt16 = 64
            ' The handle is closed only in the branch where one was opened.
            key.Close()
        End If
        ' Cleared before detection, so a branch that does not set it leaves isOSVista False; the
        ' name strings start empty for the same reason.
        isOSVista = False
        strname = ""
        sName = ""
        ' Environment.OSVersion supplies both the platform and the version numbers used below.
        ' Windows 8 reports 6.2, and later releases also report 6.2 to programs not manifested for
        ' them, so such systems reach the Case Else under major 6.
        os = System.Environment.OSVersion
        Select Case os.Platform
            Case PlatformID.Win32Windows
                ' 95/98/Me
                Select Case os.Version.Major
                    Case 4
                        ' On the 95/98/ME line the minor version picks the edition: 0, 10 or 90.
                        ' Any other minor value is reported as ME.
                        Select Case os.Version.Minor
                            Case 0
                                sName = "Windows 95"
                                ' OS_UInt16 values are grouped by branch: 14xx on the 95/98/ME
                                ' line and 2xxx on the NT line. Within each group they rise with
                                ' the version, from 1400 to 1490 and from 2300 to 2600.
                                OS_UInt16 = 1400
                            Case 10
                                sName = "Windows 98"
                                OS_UInt16 = 1410
                            Case 90
                                sName = "Windows ME"
                                OS_UInt16 = 1490
                            Case Else
                                sName = "Windows ME"
                                OS_UInt16 = 1490
                        End Select
                End Select

            Case PlatformID.Win32NT
                ' NT
                Select Case os.Version.Major
                    ' NT major 3 is labelled 3.51 whatever its minor version is.
                    Case 3
                        sName = "Windows NT3.51"
                        OS_UInt16 = 2300

                    ' Major 4 has no minor-version test, so every NT 4 build gets 2400.
                    Case 4
                        sName = "Windows NT4.0"
                        OS_UInt16 = 2400

                        ' Win2k and WinXP
                    Case 5
                        Select Case os.Version.Minor
                            Case 0
                                sName = "Windows 2000"
                                OS_UInt16 = 2500
                            Case 1
                                sName = "Windows XP Professional"
                                ' OSFullName supplies the product name, so a name containing
                                ' "Home" turns the label into Home Edition.
                                strname = My.Computer.Info.OSFullName
                                ' Both checks run in turn, so a name containing both "Home" and
                                ' "Starter" ends up as Starter. IndexOf here is case-sensitive.
                                If strname.IndexOf("Home") > -1 Then
                                    sName = "Windows XP Home Edition"
                                End If
                                If strname.IndexOf("Starter") > -1 Then
                                    sName = "Windows XP Starter Edition"
                                End If
                                OS_UInt16 = 2501

                            ' Version 5.2 is shared by XP x64 and Server 2003, so the product name
                            ' from OSFullName decides between them. For XP, the registry bitness
                            ' test picks the x64 label.
                            Case 2
                                strname = My.Computer.Info.OSFullName
                                ' The test needs the exact, case-sensitive text "Windows XP"; any
                                ' other 5.2 product name is labelled Windows 2003.
                                If strname.IndexOf("Windows XP") > -1 Then
                                    'Windows XP 64
                                    If OS_Bit_UInt16 = 32 Then
                                        sName = "Windows XP"
                                    Else
                                        sName = "Windows XP x64"
                                    End If
                                Else
                                    sName = "Windows 2003"
                                End If
                                ' XP x64 and 2003 both get 2502, so only sName tells them apart.
                                OS_UInt16 = 2502
                            ' Any other 5.x minor version is treated like 5.1, with the same
                            ' edition checks and OS_UInt16 = 2501.
                            Case Else
                                sName = "Windows XP Professional"
                                strname = My.Computer.Info.OSFullName
                                If strname.IndexOf("Home") > -1 Then
                                    sName = "Windows XP Home Edition"
                                End If
                                If strname.IndexOf("Starter") > -1 Then
                                    sName = "Windows XP Starter Edition"
                                End If
                                OS_UInt16 = 2501
                        End Select
                    Case 6
                        ' Every 6.x release sets OS_UInt16 = 2600 and isOSVista = True. Only sName
                        ' tells Windows 7 apart, so code that branches on OS_UInt16 or isOSVista
                        ' treats Windows 7 the same as Vista.
                        Select Case os.Version.Minor
                            Case 0
                                sName = "Windows Vista"
                                isOSVista = True
                                OS_UInt16 = 2600
                            Case 1
                                sName = "Windows 7"
                                isOSVista = True
                                OS_UInt16 = 2600
                            Case Else
                                sName = "Windows Vista"
                                isOSVista = True
                                OS_UInt16 = 2600
                        End Select
                    ' Any NT major version other than 3, 4, 5 or 6, including later releases,
                    ' lands here and is reported as Vista with the same flags.
                    Case Else
                        'Win Vista And later use this
                        sName = "Windows Vista"
                        isOSVista = True
                        OS_UInt16 = 2600
                End Select

        End Select

        ' Returned even when empty, so a caller can test for "" to detect a platform this function
        ' did not recognise.
        GetOSVersion = sName
    End Function

    ''' <summary>
    ''' Creates Mp3FileName_Str and writes an ID3v2 tag with title, genre, year and lead-artist
    ''' frames, followed by zero padding. FileMode.Create truncates an existing file at this path,
    ''' so anything already in it is lost. ASCIIEncoding turns every non-ASCII character into '?',
    ''' so titles or artists in other scripts are stored as question marks.
    ''' </summary>
    Function AddMp3ID3TagHead(ByVal Mp3FileName_Str As String, ByVal Mp3TagTitle_Str As String, ByVal Mp3TagArtists_Str As String, ByVal Mp3TagYear_Str As String) As Boolean
        ' One ASCIIEncoding turns each string into bytes. Chr values below 128 become single
        ' bytes, so control bytes and text go out together in one write.
        Dim ascii As New ASCIIEncoding()
        ' Because FileMode.Create empties the file, this must run before any audio is written to
        ' the same path; audio written earlier would be lost.
        Dim fs As New System.IO.FileStream(Mp3FileName_Str, System.IO.FileMode.Create)
        ' Tag header: the "ID3" marker, version and flag bytes, then the fixed size bytes that
        ' start the next write.
        Dim bytes() As Byte = ascii.GetBytes("ID3" & Chr(3) & Chr(0) & Chr(0) & Chr(0) & Chr(0))
        ' The header is the first thing in the file, which is where ID3v2 readers look for it.
        fs.Write(bytes, 0, bytes.Length)
        ' The size bytes in this and the following frame headers are constants. They only describe
        ' the data correctly when the title, year and artist have the lengths they were written
        ' for. A string of another length leaves the tag's sizes out of step with its contents.
        bytes = ascii.GetBytes(Chr(31) & "vTIT2" & Chr(0) & Chr(0) & Chr(0) & Chr(13) & Chr(0) & Chr(0) & Chr(0))
        fs.Write(bytes, 0, bytes.Length)
        ' The title is written as given, with no terminator, so the bytes after it are the genre
        ' frame header.
        bytes = ascii.GetBytes(Mp3TagTitle_Str)
        fs.Write(bytes, 0, bytes.Length)
        ' Each write from here on ends with the header of the next frame, so the text written next
        ' becomes that frame's body. The IDs are the standard ID3v2 frames for genre (TCON), year
        ' (TYER) and lead artist (TPE1); "(12)" at the start of the next string is the genre body.
        bytes = ascii.GetBytes("TCON" & Chr(0) & Chr(0) & Chr(0) & Chr(5) & Chr(0) & Chr(0) & Chr(0))
        fs.Write(bytes, 0, bytes.Length)
        bytes = ascii.GetBytes("(12)TYER" & Chr(0) & Chr(0) & Chr(0) & Chr(5) & Chr(0) & Chr(0) & Chr(0))
        fs.Write(bytes, 0, bytes.Length)
        ' The year and the next frame header go out in one string, so the year text is written
        ' exactly as passed. AddMp3ID3TagEnd also assumes a four-character year.
        bytes = ascii.GetBytes(Mp3TagYear_Str & "TPE1" & Chr(0) & Chr(0) & Chr(0) & Chr(19) & Chr(0) & Chr(0) & Chr(0))
        fs.Write(bytes, 0, bytes.Length)
        ' The artist is the last text written, so its length is the one the padding below makes up
        ' for.
        bytes = ascii.GetBytes(Mp3TagArtists_Str)
        fs.Write(bytes, 0, bytes.Length)
        Dim padding(4021) As Byte
        ' padding holds 4022 zero bytes, since VB array bounds are inclusive. The write is
        ' shortened by the artist's character count, so the artist text plus padding always covers
        ' 4022 bytes. This relies on ASCIIEncoding giving one byte per character. An artist longer
        ' than 4022 characters makes the count negative, and the write throws.
        fs.Write(padding, 0, padding.Length - Mp3TagArtists_Str.Length)
        ' Close flushes buffered bytes to disk and releases the file, so another writer or
        ' AddMp3ID3TagEnd can then open the same path.
        fs.Close()
        fs = Nothing
    End Function

    ''' <summary>
    ''' Appends a 128-byte ID3v1 tag to the file; FileMode.Append creates the file if it does not
    ''' exist. Readers look for this tag in the last 128 bytes, so it has to be written after all
    ''' audio data and nothing may be appended after it.
    ''' </summary>
    Function AddMp3ID3TagEnd(ByVal Mp3FileName_Str As String, ByVal Mp3TagTitle_Str As String, ByVal Mp3TagArtists_Str As String, ByVal Mp3TagYear_Str As String) As Boolean
        Dim ascii As New ASCIIEncoding()
        ' Append puts every write at the current end of the file, so the tag lands after whatever
        ' audio is already there.
        Dim fs As New System.IO.FileStream(Mp3FileName_Str, System.IO.FileMode.Append)
        ' "TAG" is followed directly by the title. The title's 30-byte field is only filled out by
        ' the 18 zero bytes written next, so the title must be 12 characters.
        Dim bytes() As Byte = ascii.GetBytes("TAG" & Mp3TagTitle_Str)
        ' "TAG" plus a 12-character title fills 15 bytes: the 3-byte marker and 12 of the 30 title
        ' bytes.
        fs.Write(bytes, 0, bytes.Length)
        ' padding(17) holds 18 bytes because VB array bounds are inclusive. With a 10-character
        ' title the artist would start at offset 31 instead of 33.
        Dim padding(17) As Byte
        fs.Write(padding, 0, padding.Length)
        ' The artist starts directly after the title field, so an artist of any length other than
        ' 18 characters moves the album, year, comment and genre out of their slots.
        bytes = ascii.GetBytes(Mp3TagArtists_Str)
        fs.Write(bytes, 0, bytes.Length)
        ' 42 zeros finish the artist's 30-byte field after its 18 characters and then fill the
        ' whole 30-byte album field.
        padding = New Byte(41) {}
        fs.Write(padding, 0, padding.Length)
        ' Year, then a 30-byte comment of spaces, then one genre byte equal to the "(12)" genre
        ' written by AddMp3ID3TagHead. With a 12-character title, an 18-character artist and a
        ' 4-character year, the tag totals 3 + 12 + 18 + 18 + 42 + 4 + 30 + 1 = 128 bytes. Other
        ' lengths shift every later field.
        bytes = ascii.GetBytes(Mp3TagYear_Str & Space(30) & Chr(12))
        ' Space(30) yields 30 space characters, and Chr(12) becomes the single byte 12 under
        ' ASCIIEncoding.
        fs.Write(bytes, 0, bytes.Length)
        ' Close flushes the buffered tag to the file and releases the handle.
        fs.Close()
        fs = Nothing
    End Function

    ''' <summary>
    ''' Produces the same yyMMddHHmmss format as GetaUniqueStr, padding with explicit length checks
    ''' instead of Right.
    ''' </summary>
    Function GetNowStr() As String
        Dim y As String
        Dim m As String
        Dim d As String
        Dim h As String
        Dim nn As String
        Dim ss As String

        ' Year.ToString gives the full year, normally four digits, before the trim below.
        y = Now.Year.ToString()
        ' Only a four-digit year is cut to its last two digits. A year of any other length passes
        ' through whole, which changes the width of the result.
        If y.Length = 4 Then
            y = y.Substring(2, 2)
        End If
        m = Now.Month.ToString()
        ' Each part is padded only when it has one digit, so 3 becomes "03" and 11 is unchanged.
        ' Every part then has two characters, as in GetaUniqueStr.
        If m.Length = 1 Then
            m = "0" + m
        End If
        d = Now.Day.ToString()
        If d.Length = 1 Then
            d = "0" + d
        End If

        ' Hour runs from 0 to 23, so midnight is padded from "0" to "00".
        h = Now.Hour.ToString()
        If h.Length = 1 Then
            h = "0" + h
        End If

        nn = Now.Minute.ToString()
        If nn.Length = 1 Then
            nn = "0" + nn
        End If

        ss = Now.Second.ToString()
        If ss.Length = 1 Then
            ss = "0" + ss
        End If

        ' For a four-digit year this returns the same text as GetaUniqueStr within the same
        ' second.
        GetNowStr = y + m + d + h + nn + ss

    End Function

    ''' <summary>
    ''' Returns the current year as text. The "00" prefix is added only when the year has fewer than
    ''' four digits.
    ''' </summary>
    Function GetYearStr() As String
        ' CStr of the Integer year gives its digits with no separators.
        GetYearStr = CStr(Now.Year)
        If GetYearStr.Length < 4 Then
            ' The prefix is always two zeros, so a two-digit value such as 99 becomes "0099".
            GetYearStr = "00" + GetYearStr
        End If
    End Function


    ''' <summary>
    ''' Picks one of 21 sampled values by the speaking rate read from MainForm.NumericUpDownRate,
    ''' not from an argument. Rates 1–4 use p001_int. Each later band of five (5–9, 10–14 … 95–99)
    ''' uses the point at its lower edge, and only 100 uses p100_int. For example, rate 37 returns
    ''' p035_int. A rate outside 1–100 matches no Case, and the function returns 0.
    ''' </summary>
    Function GetWavTextRatio_21Points(ByVal p001_int As Integer, _
                                      ByVal p005_int As Integer, _
                                      ByVal p010_int As Integer, _
                                      ByVal p015_int As Integer, _
                                      ByVal p020_int As Integer, _
                                      ByVal p025_int As Integer, _
                                      ByVal p030_int As Integer, _
                                      ByVal p035_int As Integer, _
                                      ByVal p040_int As Integer, _
                                      ByVal p045_int As Integer, _
                                      ByVal p050_int As Integer, _
                                      ByVal p055_int As Integer, _
                                      ByVal p060_int As Integer, _
                                      ByVal p065_int As Integer, _
                                      ByVal p070_int As Integer, _
                                      ByVal p075_int As Integer, _
                                      ByVal p080_int As Integer, _
                                      ByVal p085_int As Integer, _
                                      ByVal p090_int As Integer, _
                                      ByVal p095_int As Integer, _
                                      ByVal p100_int As Integer) As Integer

        ' CInt rounds a fractional control value to the nearest integer, with halves going to the
        ' even neighbour, before the band is chosen. So 4.5 becomes 4 and lands in the p001 band.
        Select Case CInt(MainForm.NumericUpDownRate.Value)
            ' MainForm here is VB's default form instance. Default instances are kept per thread,
            ' so this must be called on the UI thread that shows the form, or it reads a different
            ' instance.
            Case 1, 2, 3, 4
                Return p001_int
            ' The 21 parameters are rate 1 plus the 20 multiples of 5 up to 100. Nothing is
            ' interpolated between them, so rate 4 returns p001_int even though 5 is closer.
            Case 5, 6, 7, 8, 9
                Return p005_int
            ' Rate 10 starts a new band: rate 9 still returns p005_int, and rate 10 returns
            ' p010_int.
            Case 10, 11, 12, 13, 14
                Return p010_int
            Case 15, 16, 17, 18, 19
                Return p015_int
            Case 20, 21, 22, 23, 24
                Return p020_int
            Case 25, 26, 27, 28, 29
                Return p025_int
            Case 30, 31, 32, 33, 34
                Return p030_int
            Case 35, 36, 37, 38, 39
                Return p035_int
            Case 40, 41, 42, 43, 44
                Return p040_int
            Case 45, 46, 47, 48, 49
                Return p045_int
            ' Rate 50 returns p050_int exactly; for Mary (TTS4.0) that is 1603.
            Case 50, 51, 52, 53, 54
                Return p050_int
            Case 55, 56, 57, 58, 59
                Return p055_int
            Case 60, 61, 62, 63, 64
                Return p060_int
            Case 65, 66, 67, 68, 69
                Return p065_int
            Case 70, 71, 72, 73, 74
                Return p070_int
            Case 75, 76, 77, 78, 79
                Return p075_int
            Case 80, 81, 82, 83, 84
                Return p080_int
            Case 85, 86, 87, 88, 89
                Return p085_int
            Case 90, 91, 92, 93, 94
                Return p090_int
            Case 95, 96, 97, 98, 99
                Return p095_int
            ' 100 is the only rate that reaches p100_int, so a row's last value matters only at
            ' the maximum rate.
            Case 100
                Return p100_int
        End Select

    End Function

    ''' <summary>
    ''' Returns the WAV/text ratio for the named voice at the current speaking rate. The table is
    ''' chosen by ChangeVoice_TTS_Set.ver_UInt16 (40 for the SAPI 4 list, 51 for the SAPI 5 list),
    ''' not by the "(TTS4.0)"/"(TTS5.1)" suffix in the name. That field must therefore describe the
    ''' same voice before this is called. A name not listed under its version, or any other version
    ''' value, gives 10000.
    ''' </summary>
    Function GetWavTextRatio(ByVal TTSName_Str As String) As Integer
        ' With Resume Next, a runtime error raised here, including one raised while reading the
        ' rate control, is swallowed rather than passed to the caller.
        On Error Resume Next


        ' The version field is read at call time, so changing ChangeVoice_TTS_Set between two
        ' calls can send the same name to a different table.
        Select Case ChangeVoice_TTS_Set.ver_UInt16
            Case 40
                ' Names must match exactly, including the engine suffix and any accented or
                ' Chinese characters. A new voice needs a Case with all 21 points, ordered from
                ' rate 1 to rate 100.
                Select Case TTSName_Str
                    Case "ATT 1.4 DTNV audrey16 (TTS4.0)"
                        ' Rate 37 for audrey16 falls in the p035 band and returns 720.
                        Return GetWavTextRatio_21Points(9436, 4286, 2425, 1543, 1234, 986, 883, 720, 658, 611, 572, 572, 545, 524, 524, 511, 511, 501, 501, 495, 495)
                    Case "ATT 1.4 DTNV charles16 (TTS4.0)"
                        ' From p050 on, the ATT rows repeat each value across pairs of points, so
                        ' for charles16 every rate from 50 to 59 returns 538.
                        Return GetWavTextRatio_21Points(8261, 3754, 2126, 1350, 1082, 871, 779, 647, 598, 564, 538, 538, 520, 509, 509, 501, 501, 495, 495, 492, 492)
                    Case "ATT 1.4 DTNV crystal16 (TTS4.0)"
                        Return GetWavTextRatio_21Points(8788, 3993, 2261, 1438, 1153, 925, 824, 680, 627, 586, 556, 556, 525, 511, 511, 501, 501, 495, 495, 491, 491)
                    Case "ATT 1.4 DTNV mike16 (TTS4.0)"
                        Return GetWavTextRatio_21Points(8258, 3752, 2117, 1348, 1080, 868, 780, 649, 600, 558, 533, 533, 517, 506, 506, 498, 498, 494, 494, 491, 491)
                    Case "ATT 1.4 DTNV klara16 (TTS4.0)"
                        ' klara16 levels off at high rates: rates 60 and above give values only
                        ' from 593 down to 573.
                        Return GetWavTextRatio_21Points(8401, 3805, 2157, 1385, 1123, 915, 836, 717, 670, 637, 608, 608, 593, 582, 582, 578, 578, 575, 575, 573, 573)
                    Case "ATT 1.4 DTNV reiner16 (TTS4.0)"
                        Return GetWavTextRatio_21Points(9414, 4265, 2419, 1547, 1251, 1016, 921, 779, 721, 679, 646, 646, 623, 607, 607, 598, 598, 592, 592, 587, 587)
                    Case "ATT 1.4 DTNV alberto16 (TTS4.0)"
                        Return GetWavTextRatio_21Points(10151, 4598, 2606, 1656, 1324, 1057, 948, 778, 713, 669, 642, 642, 623, 608, 608, 598, 598, 589, 589, 584, 584)
                    Case "ATT 1.4 DTNV rosa16 (TTS4.0)"
                        Return GetWavTextRatio_21Points(9829, 4472, 2521, 1601, 1289, 1036, 924, 759, 702, 666, 642, 642, 626, 615, 615, 605, 605, 599, 599, 594, 594)
                    Case "ATT 1.4 DTNV Alain16 (TTS4.0)"
                        Return GetWavTextRatio_21Points(8131, 3680, 2093, 1328, 1063, 851, 767, 629, 581, 546, 514, 514, 498, 487, 487, 480, 480, 473, 473, 468, 468)
                    Case "ATT 1.4 DTNV Juliette16 (TTS4.0)"
                        Return GetWavTextRatio_21Points(8640, 3911, 2217, 1414, 1133, 903, 815, 673, 611, 569, 532, 532, 510, 494, 494, 484, 484, 476, 476, 470, 470)

                    ' For these voices the points fall steadily as the rate rises; Mary goes from
                    ' 13636 at rate 1 to 848 at rate 100.
                    Case "Mary (TTS4.0)"
                        ' Mary gives 13636 at rate 1 and 1603 at rate 50, so the slowest rate's
                        ' ratio is about 8.5 times the mid-range one.
                        Return GetWavTextRatio_21Points(13636, 8533, 5709, 4269, 3435, 2888, 2489, 2187, 1953, 1760, 1603, 1473, 1363, 1266, 1182, 1112, 1046, 988, 940, 892, 848)
                    Case "Female Whisper (TTS4.0)"
                        Return GetWavTextRatio_21Points(13356, 8408, 5682, 4266, 3435, 2888, 2486, 2186, 1951, 1758, 1603, 1470, 1359, 1267, 1182, 1110, 1051, 988, 937, 891, 848)
                    Case "Mary in Space (TTS4.0)"
                        ' Mary in Space, Hall and Stadium reuse Mary's row exactly, as RoboSoft
                        ' Four does below.
                        Return GetWavTextRatio_21Points(13636, 8533, 5709, 4269, 3435, 2888, 2489, 2187, 1953, 1760, 1603, 1473, 1363, 1266, 1182, 1112, 1046, 988, 940, 892, 848)
                    Case "Mary in Hall (TTS4.0)"
                        Return GetWavTextRatio_21Points(13636, 8533, 5709, 4269, 3435, 2888, 2489, 2187, 1953, 1760, 1603, 1473, 1363, 1266, 1182, 1112, 1046, 988, 940, 892, 848)
                    Case "Mary in Stadium (TTS4.0)"
                        Return GetWavTextRatio_21Points(13636, 8533, 5709, 4269, 3435, 2888, 2489, 2187, 1953, 1760, 1603, 1473, 1363, 1266, 1182, 1112, 1046, 988, 940, 892, 848)
                    Case "Mary (for Telephone) (TTS4.0)"
                        ' Each telephone row is about 36% of its full voice at every point: 4945
                        ' against Mary's 13636 at rate 1, and 309 against 848 at rate 100.
                        Return GetWavTextRatio_21Points(4945, 3095, 2071, 1549, 1247, 1048, 903, 794, 709, 639, 582, 535, 495, 460, 430, 403, 380, 360, 341, 324, 309)

                    Case "RoboSoft Six (TTS4.0)"
                        ' RoboSoft Six and Five differ by at most 9 at any point, for example 1445
                        ' against 1454 at p055.
                        Return GetWavTextRatio_21Points(11980, 7823, 5267, 3971, 3245, 2760, 2398, 2123, 1902, 1723, 1577, 1445, 1347, 1250, 1171, 1102, 1046, 988, 935, 891, 845)
                    Case "RoboSoft Five (TTS4.0)"
                        Return GetWavTextRatio_21Points(11975, 7823, 5262, 3964, 3248, 2766, 2400, 2121, 1905, 1724, 1575, 1454, 1349, 1248, 1172, 1104, 1040, 983, 936, 890, 852)
                    Case "RoboSoft Four (TTS4.0)"
                        Return GetWavTextRatio_21Points(13636, 8533, 5709, 4269, 3435, 2888, 2489, 2187, 1953, 1760, 1603, 1473, 1363, 1266, 1182, 1112, 1046, 988, 940, 892, 848)
                    Case "Mike (TTS4.0)"
                        ' Mike's row is also used by RoboSoft Three and by Mike in Hall, Stadium
                        ' and Space.
                        Return GetWavTextRatio_21Points(13839, 8673, 5814, 4358, 3508, 2947, 2541, 2232, 1992, 1796, 1637, 1504, 1391, 1293, 1207, 1134, 1067, 1010, 959, 911, 868)
                    Case "Male Whisper (TTS4.0)"
                        Return GetWavTextRatio_21Points(13705, 8621, 5805, 4355, 3500, 2946, 2537, 2236, 1991, 1796, 1637, 1504, 1392, 1291, 1213, 1135, 1065, 1011, 958, 913, 867)
                    Case "RoboSoft One (TTS4.0)"
                        Return GetWavTextRatio_21Points(12139, 7952, 5364, 4047, 3308, 2815, 2452, 2166, 1941, 1755, 1613, 1483, 1378, 1282, 1200, 1119, 1052, 994, 943, 899, 862)
                    Case "RoboSoft Two (TTS4.0)"
                        Return GetWavTextRatio_21Points(12133, 7948, 5361, 4049, 3313, 2819, 2453, 2172, 1942, 1761, 1609, 1483, 1376, 1282, 1198, 1126, 1060, 1008, 960, 910, 868)
                    Case "RoboSoft Three (TTS4.0)"
                        Return GetWavTextRatio_21Points(13839, 8673, 5814, 4358, 3508, 2947, 2541, 2232, 1992, 1796, 1637, 1504, 1391, 1293, 1207, 1134, 1067, 1010, 959, 911, 868)
                    Case "Mike in Hall (TTS4.0)"
                        Return GetWavTextRatio_21Points(13839, 8673, 5814, 4358, 3508, 2947, 2541, 2232, 1992, 1796, 1637, 1504, 1391, 1293, 1207, 1134, 1067, 1010, 959, 911, 868)
                    Case "Mike in Stadium (TTS4.0)"
                        Return GetWavTextRatio_21Points(13839, 8673, 5814, 4358, 3508, 2947, 2541, 2232, 1992, 1796, 1637, 1504, 1391, 1293, 1207, 1134, 1067, 1010, 959, 911, 868)
                    Case "Mike (for Telephone) (TTS4.0)"
                        ' Like Mary's telephone row, this is about 36% of Mike's: 5022 against
                        ' 13839 at rate 1.
                        Return GetWavTextRatio_21Points(5022, 3147, 2110, 1581, 1274, 1070, 923, 811, 723, 652, 595, 546, 505, 469, 439, 412, 389, 367, 348, 332, 315)

                    Case "Brutus (TTS4.0)"
                        ' Brutus starts at 15533, the largest rate-1 value in this group of
                        ' voices, and still gives 1140 at rate 100.
                        Return GetWavTextRatio_21Points(15533, 10281, 7283, 5655, 4599, 3868, 3330, 2929, 2609, 2357, 2147, 1970, 1822, 1693, 1582, 1484, 1402, 1326, 1258, 1196, 1140)
                    Case "Freddy (TTS4.0)"
                        Return GetWavTextRatio_21Points(14943, 9954, 7173, 5636, 4598, 3863, 3331, 2926, 2611, 2356, 2148, 1971, 1823, 1695, 1584, 1486, 1401, 1324, 1252, 1193, 1139)
                    Case "Mike in Space (TTS4.0)"
                        Return GetWavTextRatio_21Points(13839, 8673, 5814, 4358, 3508, 2947, 2541, 2232, 1992, 1796, 1637, 1504, 1391, 1293, 1207, 1134, 1067, 1010, 959, 911, 868)
                    Case "Sam (TTS4.0)"
                        ' Sam at rate 37 returns p035, which is 2469.
                        Return GetWavTextRatio_21Points(13778, 8903, 6160, 4702, 3834, 3237, 2807, 2469, 2209, 1997, 1820, 1677, 1548, 1445, 1348, 1265, 1194, 1130, 1073, 1020, 971)

                    ' All American English TruVoice voices share one identical row, so changing
                    ' one row without the others makes them disagree.
                    Case "Adult Male #1, American English (TruVoice) (TTS4.0)"
                        ' In this shared row rate 62 returns 1157 and rate 65 returns 1155, so
                        ' those two bands are almost level.
                        Return GetWavTextRatio_21Points(3636, 3126, 2563, 2243, 2074, 1910, 1711, 1616, 1494, 1391, 1309, 1196, 1157, 1155, 1027, 953, 913, 899, 867, 856, 764)
                    Case "Adult Male #2, American English (TruVoice) (TTS4.0)"
                        Return GetWavTextRatio_21Points(3636, 3126, 2563, 2243, 2074, 1910, 1711, 1616, 1494, 1391, 1309, 1196, 1157, 1155, 1027, 953, 913, 899, 867, 856, 764)
                    Case "Adult Male #3, American English (TruVoice) (TTS4.0)"
                        Return GetWavTextRatio_21Points(3636, 3126, 2563, 2243, 2074, 1910, 1711, 1616, 1494, 1391, 1309, 1196, 1157, 1155, 1027, 953, 913, 899, 867, 856, 764)
                    Case "Adult Male #4, American English (TruVoice) (TTS4.0)"
                        Return GetWavTextRatio_21Points(3636, 3126, 2563, 2243, 2074, 1910, 1711, 1616, 1494, 1391, 1309, 1196, 1157, 1155, 1027, 953, 913, 899, 867, 856, 764)
                    Case "Adult Male #5, American English (TruVoice) (TTS4.0)"
                        Return GetWavTextRatio_21Points(3636, 3126, 2563, 2243, 2074, 1910, 1711, 1616, 1494, 1391, 1309, 1196, 1157, 1155, 1027, 953, 913, 899, 867, 856, 764)
                    Case "Adult Male #6, American English (TruVoice) (TTS4.0)"
                        Return GetWavTextRatio_21Points(3636, 3126, 2563, 2243, 2074, 1910, 1711, 1616, 1494, 1391, 1309, 1196, 1157, 1155, 1027, 953, 913, 899, 867, 856, 764)
                    Case "Adult Male #7, American English (TruVoice) (TTS4.0)"
                        Return GetWavTextRatio_21Points(3636, 3126, 2563, 2243, 2074, 1910, 1711, 1616, 1494, 1391, 1309, 1196, 1157, 1155, 1027, 953, 913, 899, 867, 856, 764)
                    Case "Adult Male #8, American English (TruVoice) (TTS4.0)"
                        Return GetWavTextRatio_21Points(3636, 3126, 2563, 2243, 2074, 1910, 1711, 1616, 1494, 1391, 1309, 1196, 1157, 1155, 1027, 953, 913, 899, 867, 856, 764)

                    Case "Adult Female #1, American English (TruVoice) (TTS4.0)"
                        Return GetWavTextRatio_21Points(3636, 3126, 2563, 2243, 2074, 1910, 1711, 1616, 1494, 1391, 1309, 1196, 1157, 1155, 1027, 953, 913, 899, 867, 856, 764)
                    Case "Adult Female #2, American English (TruVoice) (TTS4.0)"
                        Return GetWavTextRatio_21Points(3636, 3126, 2563, 2243, 2074, 1910, 1711, 1616, 1494, 1391, 1309, 1196, 1157, 1155, 1027, 953, 913, 899, 867, 856, 764)

                    Case "Adult Male #1 British English (L&H) (TTS4.0)"
                        ' L&H rows repeat values across neighbouring points, so several bands give
                        ' the same result. Here every rate from 75 to 100 returns 727.
                        Return GetWavTextRatio_21Points(1929, 1929, 1758, 1584, 1420, 1420, 1239, 1239, 1067, 1067, 1067, 894, 894, 894, 894, 727, 727, 727, 727, 727, 727)
                    Case "Adult Female #1 British English (L&H) (TTS4.0)"
                        Return GetWavTextRatio_21Points(1924, 1924, 1753, 1579, 1416, 1416, 1236, 1236, 1064, 1064, 1064, 892, 892, 892, 892, 725, 725, 725, 725, 725, 725)
                    Case "Adult Female #1 French (L&H) (TTS4.0)"
                        ' The French rows fall in steps: rates 40 to 54 share 990 and rates 55 to
                        ' 74 share 829.
                        Return GetWavTextRatio_21Points(1772, 1772, 1616, 1455, 1311, 1311, 1147, 1147, 990, 990, 990, 829, 829, 829, 829, 683, 683, 683, 683, 683, 683)
                    Case "Adult Male #1 French (L&H) (TTS4.0)"
                        Return GetWavTextRatio_21Points(1771, 1771, 1614, 1454, 1310, 1310, 1146, 1146, 989, 989, 989, 828, 828, 828, 828, 682, 682, 682, 682, 682, 682)
                    Case "Adult Female #1 Japanese (L&H) (TTS4.0)"
                        ' The Japanese voices share one row. 4051 sits at p030, p035 and p040, so
                        ' every rate from 30 to 44 returns 4051.
                        Return GetWavTextRatio_21Points(6232, 6232, 5688, 5139, 4612, 4612, 4051, 4051, 4051, 3516, 3516, 2981, 2981, 2981, 2981, 2478, 2478, 2478, 2478, 2478, 2478)
                    Case "Adult Male #1 Japanese (L&H) (TTS4.0)"
                        Return GetWavTextRatio_21Points(6232, 6232, 5688, 5139, 4612, 4612, 4051, 4051, 4051, 3516, 3516, 2981, 2981, 2981, 2981, 2478, 2478, 2478, 2478, 2478, 2478)
                    Case "Adult Female #1 Spanish (L&H) (TTS4.0)"
                        ' For the Spanish voices 840 repeats from p060 to p080, so rates 60 to 84
                        ' all return 840.
                        Return GetWavTextRatio_21Points(1820, 1820, 1659, 1493, 1493, 1338, 1338, 1166, 1166, 1004, 1004, 1004, 840, 840, 840, 840, 840, 680, 680, 680, 680)
                    Case "Adult Male #1 Spanish (L&H) (TTS4.0)"
                        Return GetWavTextRatio_21Points(1820, 1820, 1659, 1492, 1492, 1338, 1338, 1166, 1166, 1004, 1004, 1004, 839, 839, 839, 839, 839, 680, 680, 680, 680)

                    Case "Adult Female #1 German (L&H) (TTS4.0)"
                        ' The German female row reaches 915 at p075 and stays there, so every rate
                        ' from 75 to 100 returns 915.
                        Return GetWavTextRatio_21Points(2418, 2418, 2205, 1988, 1781, 1781, 1556, 1556, 1556, 1344, 1344, 1344, 1126, 1126, 1126, 915, 915, 915, 915, 915, 915)
                    Case "Adult Male #1 German (L&H) (TTS4.0)"
                        ' The male row holds 1028 for rates 60 to 79 and reaches 839 only at rate
                        ' 80, so the two German voices reach their last step at different rates.
                        Return GetWavTextRatio_21Points(2205, 2205, 2009, 1812, 1625, 1625, 1421, 1421, 1421, 1226, 1226, 1226, 1028, 1028, 1028, 1028, 839, 839, 839, 839, 839)
                    Case "Adult Female #1 Korean (L&H) (TTS4.0)"
                        Return GetWavTextRatio_21Points(4512, 4123, 4123, 3737, 3374, 3374, 2949, 2949, 2582, 2582, 2191, 2191, 2191, 2191, 2191, 1810, 1719, 1810, 1810, 1810, 1810)
                    Case "Adult Male #1 Korean (L&H) (TTS4.0)"
                        Return GetWavTextRatio_21Points(4513, 4124, 4124, 3738, 3375, 3375, 2949, 2949, 2583, 2583, 2192, 2192, 2090, 2192, 2192, 1810, 1810, 1810, 1810, 1810, 1810)

                    Case "English-American: Default (English) (TTS4.0)"
                        ' These American rows flatten at high rates: 159 for rates 80 to 94 and
                        ' 152 for 95 to 100.
                        Return GetWavTextRatio_21Points(6549, 4037, 2512, 1747, 1280, 936, 743, 550, 446, 359, 311, 256, 233, 209, 192, 170, 159, 159, 159, 152, 152)
                    Case "English-American: Grandma (Elderly Female) (TTS4.0)"
                        Return GetWavTextRatio_21Points(6549, 4037, 2512, 1747, 1280, 936, 743, 550, 446, 359, 311, 256, 233, 209, 192, 170, 159, 159, 159, 152, 152)
                    Case "English-American: Grandpa (Elderly Male) (TTS4.0)"
                        Return GetWavTextRatio_21Points(6549, 4037, 2512, 1747, 1280, 936, 743, 550, 446, 359, 311, 256, 233, 209, 192, 170, 159, 159, 159, 152, 152)
                    Case "English-American: Reed (Adult Male) (TTS4.0)"
                        Return GetWavTextRatio_21Points(6549, 4037, 2512, 1747, 1280, 936, 743, 550, 446, 359, 311, 256, 233, 209, 192, 170, 159, 159, 159, 152, 152)
                    Case "English-American: Reed (Adult Male) (TTS4.0)"
                        Return GetWavTextRatio_21Points(6549, 4037, 2512, 1747, 1280, 936, 743, 550, 446, 359, 311, 256, 233, 209, 192, 170, 159, 159, 159, 152, 152)
                    Case "English-American: Sandy (Child) (TTS4.0)"
                        Return GetWavTextRatio_21Points(6549, 4037, 2512, 1747, 1280, 936, 743, 550, 446, 359, 311, 256, 233, 209, 192, 170, 159, 159, 159, 152, 152)
                    Case "English-American: Shelley (Adult Female) (TTS4.0)"
                        Return GetWavTextRatio_21Points(6549, 4037, 2512, 1747, 1280, 936, 743, 550, 446, 359, 311, 256, 233, 209, 192, 170, 159, 159, 159, 152, 152)
                    Case "English-American: Shelley-Tel (Adult Female for Telephone) (TTS4.0)"
                        ' The telephone row is again about 36% of the full one: 2382 against 6549
                        ' at rate 1.
                        Return GetWavTextRatio_21Points(2382, 1469, 914, 636, 466, 341, 271, 201, 163, 131, 114, 94, 85, 77, 71, 62, 58, 58, 58, 56, 56)

                    Case "English-British: Default (UKEnglish) (TTS4.0)"
                        ' The British rows track the American ones closely: 6533 against 6549 at
                        ' rate 1, and 153 against 152 at rate 100.
                        Return GetWavTextRatio_21Points(6533, 4027, 2507, 1744, 1278, 933, 741, 552, 448, 360, 310, 256, 233, 210, 193, 171, 160, 160, 160, 153, 153)
                    Case "English-British: Gramps (Elderly Male) (TTS4.0)"
                        Return GetWavTextRatio_21Points(6533, 4027, 2507, 1744, 1278, 933, 741, 552, 448, 360, 310, 256, 233, 210, 193, 171, 160, 160, 160, 153, 153)
                    Case "English-British: Jane (Adult Female) (TTS4.0)"
                        Return GetWavTextRatio_21Points(6533, 4027, 2507, 1744, 1278, 933, 741, 552, 448, 360, 310, 256, 233, 210, 193, 171, 160, 160, 160, 153, 153)
                    Case "English-British: Jane-Tel (Adult Female for Telephone) (TTS4.0)"
                        Return GetWavTextRatio_21Points(2376, 1465, 912, 635, 465, 340, 270, 201, 163, 131, 113, 94, 86, 77, 71, 63, 59, 59, 59, 56, 56)
                    Case "English-British: Justin (Adult Male) (TTS4.0)"
                        Return GetWavTextRatio_21Points(6533, 4027, 2507, 1744, 1278, 933, 741, 552, 448, 360, 310, 256, 233, 210, 193, 171, 160, 160, 160, 153, 153)
                    Case "English-British: Justin-Tel (Adult Male for Telephone) (TTS4.0)"
                        Return GetWavTextRatio_21Points(2376, 1465, 912, 635, 465, 340, 270, 201, 163, 131, 113, 94, 86, 77, 71, 63, 59, 59, 59, 56, 56)
                    Case "English-British: Nanny (Elderly Female) (TTS4.0)"
                        Return GetWavTextRatio_21Points(6533, 4027, 2507, 1744, 1278, 933, 741, 552, 448, 360, 310, 256, 233, 210, 193, 171, 160, 160, 160, 153, 153)
                    Case "English-British: Nicky (Child) (TTS4.0)"
                        Return GetWavTextRatio_21Points(6533, 4027, 2507, 1744, 1278, 933, 741, 552, 448, 360, 310, 256, 233, 210, 193, 171, 160, 160, 160, 153, 153)

                    Case "Français-standard: Default (French) (TTS4.0)"
                        ' Standard French starts at 5509, below the English rows' roughly 6500.
                        Return GetWavTextRatio_21Points(5509, 3391, 2111, 1471, 1072, 784, 621, 460, 370, 300, 257, 215, 195, 180, 167, 153, 145, 145, 145, 141, 141)
                    Case "Français-standard: Grand-mère (Femme âgée) (TTS4.0)"
                        Return GetWavTextRatio_21Points(5509, 3391, 2111, 1471, 1072, 784, 621, 460, 370, 300, 257, 215, 195, 180, 167, 153, 145, 145, 145, 141, 141)
                    Case "Français-standard: Grand-père (Homme âgé) (TTS4.0)"
                        Return GetWavTextRatio_21Points(5509, 3391, 2111, 1471, 1072, 784, 621, 460, 370, 300, 257, 215, 195, 180, 167, 153, 145, 145, 145, 141, 141)
                    Case "Français-standard: Jacqueline (Femme) (TTS4.0)"
                        Return GetWavTextRatio_21Points(5509, 3391, 2111, 1471, 1072, 784, 621, 460, 370, 300, 257, 215, 195, 180, 167, 153, 145, 145, 145, 141, 141)
                    Case "Français-standard: Jacqueline-Tél (Femme pour le téléphone) (TTS4.0)"
                        ' The Tél rows keep the same 36% proportion: 2004 against 5509 at rate 1.
                        Return GetWavTextRatio_21Points(2004, 1234, 768, 536, 390, 286, 226, 168, 135, 110, 94, 79, 72, 66, 61, 56, 53, 53, 53, 52, 52)
                    Case "Français-standard: Jacques (Homme) (TTS4.0)"
                        Return GetWavTextRatio_21Points(5509, 3391, 2111, 1471, 1072, 784, 621, 460, 370, 300, 257, 215, 195, 180, 167, 153, 145, 145, 145, 141, 141)
                    Case "Français-standard: Jacques-Tél (Homme pour le téléphone) (TTS4.0)"
                        Return GetWavTextRatio_21Points(2004, 1234, 768, 536, 390, 286, 226, 168, 135, 110, 94, 79, 72, 66, 61, 56, 53, 53, 53, 52, 52)
                    Case "Français-standard: Marius (Enfant) (TTS4.0)"
                        Return GetWavTextRatio_21Points(5509, 3391, 2111, 1471, 1072, 784, 621, 460, 370, 300, 257, 215, 195, 180, 167, 153, 145, 145, 145, 141, 141)

                    Case "Français-Canadien: Daniel (Homme) (TTS4.0)"
                        ' Canadian French runs slightly above standard French, at 5679 against
                        ' 5509 for rate 1.
                        Return GetWavTextRatio_21Points(5679, 3497, 2177, 1519, 1107, 811, 643, 474, 382, 308, 269, 222, 200, 184, 169, 155, 148, 148, 148, 143, 143)
                    Case "Français-Canadien: Daniel-Tél (Homme pour le téléphone) (TTS4.0)"
                        Return GetWavTextRatio_21Points(2066, 1272, 792, 553, 403, 295, 234, 173, 140, 113, 98, 81, 74, 68, 62, 57, 55, 55, 55, 53, 53)
                    Case "Français-Canadien: Default (CanadaFrench) (TTS4.0)"
                        Return GetWavTextRatio_21Points(5679, 3497, 2177, 1519, 1107, 811, 643, 474, 382, 308, 269, 222, 200, 184, 169, 155, 148, 148, 148, 143, 143)
                    Case "Français-Canadien: Denis (Enfant) (TTS4.0)"
                        Return GetWavTextRatio_21Points(5679, 3497, 2177, 1519, 1107, 811, 643, 474, 382, 308, 269, 222, 200, 184, 169, 155, 148, 148, 148, 143, 143)
                    Case "Français-Canadien: Grand-maman (Femme âgée) (TTS4.0)"
                        Return GetWavTextRatio_21Points(5679, 3497, 2177, 1519, 1107, 811, 643, 474, 382, 308, 269, 222, 200, 184, 169, 155, 148, 148, 148, 143, 143)
                    Case "Français-Canadien: Grand-papa (Homme âgé) (TTS4.0)"
                        Return GetWavTextRatio_21Points(5679, 3497, 2177, 1519, 1107, 811, 643, 474, 382, 308, 269, 222, 200, 184, 169, 155, 148, 148, 148, 143, 143)
                    Case "Français-Canadien: Nicole (Femme) (TTS4.0)"
                        Return GetWavTextRatio_21Points(5679, 3497, 2177, 1519, 1107, 811, 643, 474, 382, 308, 269, 222, 200, 184, 169, 155, 148, 148, 148, 143, 143)
                    Case "Français-Canadien: Nicole-Tél (Femme pour le téléphone) (TTS4.0)"
                        Return GetWavTextRatio_21Points(2066, 1272, 792, 553, 403, 295, 234, 173, 140, 113, 98, 81, 74, 68, 62, 57, 55, 55, 55, 53, 53)

                    Case "Deutsch-Standard: Default (German) (TTS4.0)"
                        ' The German rows start at 7125, the highest of the European language
                        ' groups in this part of the table.
                        Return GetWavTextRatio_21Points(7125, 4389, 2734, 1902, 1389, 1017, 806, 597, 481, 391, 337, 276, 252, 226, 206, 185, 174, 174, 174, 168, 168)
                    Case "Deutsch-Standard: Gisela (Erwachsene Frau) (TTS4.0)"
                        Return GetWavTextRatio_21Points(7125, 4389, 2734, 1902, 1389, 1017, 806, 597, 481, 391, 337, 276, 252, 226, 206, 185, 174, 174, 174, 168, 168)
                    Case "Deutsch-Standard: Gisela-Tel (Erwachsene Frau für Telefon) (TTS4.0)"
                        Return GetWavTextRatio_21Points(2592, 1597, 995, 692, 506, 370, 294, 218, 176, 143, 123, 101, 92, 83, 76, 68, 64, 64, 64, 62, 62)
                    Case "Deutsch-Standard: Matti (Kind) (TTS4.0)"
                        Return GetWavTextRatio_21Points(7125, 4389, 2734, 1902, 1389, 1017, 806, 597, 481, 391, 337, 276, 252, 226, 206, 185, 174, 174, 174, 168, 168)
                    Case "Deutsch-Standard: Max (Erwachsener Mann) (TTS4.0)"
                        Return GetWavTextRatio_21Points(7125, 4389, 2734, 1902, 1389, 1017, 806, 597, 481, 391, 337, 276, 252, 226, 206, 185, 174, 174, 174, 168, 168)
                    Case "Deutsch-Standard: Max-Tel (Erwachsener Mann für Telefon) (TTS4.0)"
                        Return GetWavTextRatio_21Points(2592, 1597, 995, 692, 506, 370, 294, 218, 176, 143, 123, 101, 92, 83, 76, 68, 64, 64, 64, 62, 62)
                    Case "Deutsch-Standard: Oma (Ältere Dame) (TTS4.0)"
                        Return GetWavTextRatio_21Points(7125, 4389, 2734, 1902, 1389, 1017, 806, 597, 481, 391, 337, 276, 252, 226, 206, 185, 174, 174, 174, 168, 168)
                    Case "Deutsch-Standard: Opa (Älterer Herr) (TTS4.0)"
                        Return GetWavTextRatio_21Points(7125, 4389, 2734, 1902, 1389, 1017, 806, 597, 481, 391, 337, 276, 252, 226, 206, 185, 174, 174, 174, 168, 168)

                    Case "Español-Castellano: Abuela (Mujer Anciana) (TTS4.0)"
                        ' The Castellano rows run from 5617 at rate 1 to 166 at rate 100.
                        Return GetWavTextRatio_21Points(5617, 3463, 2156, 1500, 1100, 806, 641, 478, 387, 316, 276, 234, 220, 202, 191, 175, 171, 171, 171, 166, 166)
                    Case "Español-Castellano: Abuelo (Hombre Anciano) (TTS4.0)"
                        Return GetWavTextRatio_21Points(5617, 3463, 2156, 1500, 1100, 806, 641, 478, 387, 316, 276, 234, 220, 202, 191, 175, 171, 171, 171, 166, 166)
                    Case "Español-Castellano: Carlos (Hombre Adulto) (TTS4.0)"
                        Return GetWavTextRatio_21Points(5617, 3463, 2156, 1500, 1100, 806, 641, 478, 387, 316, 276, 234, 220, 202, 191, 175, 171, 171, 171, 166, 166)
                    Case "Español-Castellano: Carlos-Tel (Hombre Adulto para un teléfono ) (TTS4.0)"
                        Return GetWavTextRatio_21Points(2043, 1260, 785, 546, 401, 294, 234, 175, 141, 116, 101, 86, 80, 74, 70, 64, 63, 63, 63, 61, 61)
                    Case "Español-Castellano: Default (Spanish) (TTS4.0)"
                        Return GetWavTextRatio_21Points(5617, 3463, 2156, 1500, 1100, 806, 641, 478, 387, 316, 276, 234, 220, 202, 191, 175, 171, 171, 171, 166, 166)
                    Case "Español-Castellano: Pepe (Niño) (TTS4.0)"
                        Return GetWavTextRatio_21Points(5617, 3463, 2156, 1500, 1100, 806, 641, 478, 387, 316, 276, 234, 220, 202, 191, 175, 171, 171, 171, 166, 166)
                    Case "Español-Castellano: Pilar (Mujer Adulta) (TTS4.0)"
                        Return GetWavTextRatio_21Points(5617, 3463, 2156, 1500, 1100, 806, 641, 478, 387, 316, 276, 234, 220, 202, 191, 175, 171, 171, 171, 166, 166)
                    Case "Español-Castellano: Pilar-Tel (Mujer Adulta para un teléfono ) (TTS4.0)"
                        Return GetWavTextRatio_21Points(2043, 1260, 785, 546, 401, 294, 234, 175, 141, 116, 101, 86, 80, 74, 70, 64, 63, 63, 63, 61, 61)

                    Case "中文-简体: Default (SimplifiedChinese) (TTS4.0)"
                        ' The Simplified Chinese rows start at 20643, about 2.9 times the German
                        ' 7125.
                        Return GetWavTextRatio_21Points(20643, 12722, 7917, 5513, 4021, 2936, 2334, 1729, 1396, 1134, 987, 834, 773, 701, 645, 582, 537, 537, 537, 495, 495)
                    ' The 20630 rows differ from the 20643 rows by small amounts at low rates and
                    ' are equal from p050 onward.
                    Case "中文-简体: Li3 Dong1 Dong1 (小孩) (TTS4.0)"
                        Return GetWavTextRatio_21Points(20630, 12715, 7913, 5509, 4019, 2934, 2332, 1728, 1396, 1133, 987, 834, 773, 701, 645, 582, 537, 537, 537, 495, 495)
                    Case "中文-简体: Li3 Jing4 (成年男性) (TTS4.0)"
                        Return GetWavTextRatio_21Points(20643, 12722, 7917, 5513, 4021, 2936, 2334, 1729, 1396, 1134, 987, 834, 773, 701, 645, 582, 537, 537, 537, 495, 495)
                    Case "中文-简体: Li3 Jing4-Tel (成年男性 电话) (TTS4.0)"
                        ' The telephone row keeps the usual proportion: 7507 is about 36% of
                        ' 20643.
                        Return GetWavTextRatio_21Points(7507, 4627, 2880, 2005, 1463, 1068, 849, 629, 508, 413, 360, 304, 282, 255, 235, 212, 196, 196, 196, 181, 181)
                    Case "中文-简体: Nai3 Nai0 (老年女性) (TTS4.0)"
                        Return GetWavTextRatio_21Points(20630, 12715, 7913, 5509, 4019, 2934, 2332, 1728, 1396, 1133, 987, 834, 773, 701, 645, 582, 537, 537, 537, 495, 495)
                    Case "中文-简体: Wang2 Yan4 (成年女性) (TTS4.0)"
                        Return GetWavTextRatio_21Points(20630, 12715, 7913, 5509, 4019, 2934, 2332, 1728, 1396, 1133, 987, 834, 773, 701, 645, 582, 537, 537, 537, 495, 495)
                    Case "中文-简体: Wang2 Yan4-Tel (成年女性 电话) (TTS4.0)"
                        Return GetWavTextRatio_21Points(7503, 4624, 2878, 2004, 1462, 1068, 849, 629, 508, 413, 360, 304, 282, 255, 235, 212, 196, 196, 196, 181, 181)
                    Case "中文-简体: Ye2 Ye0 (老年男性) (TTS4.0)"
                        Return GetWavTextRatio_21Points(20643, 12722, 7917, 5513, 4021, 2936, 2334, 1729, 1396, 1134, 987, 834, 773, 701, 645, 582, 537, 537, 537, 495, 495)
                    Case "中文-繁體: Default (TraditionalChinese) (TTS4.0)"
                        Return GetWavTextRatio_21Points(10463, 12866, 9852, 8330, 7396, 6716, 6336, 5952, 5736, 5570, 5471, 5379, 5336, 5290, 5253, 5215, 5191, 5191, 5191, 5172, 5172)
                    Case "中文-繁體: 小不點 (小孩) (TTS4.0)"
                        ' The Traditional Chinese rows level off above 5000, ending at 5171, far
                        ' above the Simplified rows' 495 at rate 100.
                        Return GetWavTextRatio_21Points(17835, 12859, 9847, 8326, 7393, 6714, 6333, 5949, 5734, 5569, 5469, 5377, 5335, 5289, 5251, 5214, 5190, 5190, 5190, 5171, 5171)
                    Case "中文-繁體: 志明 (成年男性) (TTS4.0)"
                        Return GetWavTextRatio_21Points(17845, 12866, 9852, 8330, 7396, 6716, 6336, 5952, 5736, 5570, 5471, 5379, 5336, 5290, 5253, 5215, 5191, 5191, 5191, 5172, 5172)
                    Case "中文-繁體: 志明-電話 (成年男性-電話系統) (TTS4.0)"
                        ' This telephone row is about 36% of its full voice: 6490 against 17845 at
                        ' rate 1.
                        Return GetWavTextRatio_21Points(6490, 4679, 3583, 3030, 2690, 2443, 2305, 2165, 2087, 2026, 1990, 1957, 1941, 1924, 1911, 1897, 1888, 1888, 1888, 1882, 1882)
                    Case "中文-繁體: 阿公 (老年男性) (TTS4.0)"
                        Return GetWavTextRatio_21Points(17845, 12866, 9852, 8330, 7396, 6716, 6336, 5952, 5736, 5570, 5471, 5379, 5336, 5290, 5253, 5215, 5191, 5191, 5191, 5172, 5172)
                    Case "中文-繁體: 阿嬤 (老年女性) (TTS4.0)"
                        Return GetWavTextRatio_21Points(17835, 12859, 9847, 8326, 7393, 6714, 6333, 5949, 5734, 5569, 5469, 5377, 5335, 5289, 5251, 5214, 5190, 5190, 5190, 5171, 5171)
                    Case "中文-繁體: 春嬌-電話 (成年女性-電話系統) (TTS4.0)"
                        Return GetWavTextRatio_21Points(6486, 4677, 3581, 3028, 2689, 2442, 2304, 2164, 2086, 2026, 1989, 1956, 1941, 1924, 1910, 1897, 1888, 1888, 1888, 1881, 1881)

                    Case "Jane (USEnglish) SAPI4 22kHz (TTS4.0)"
                        ' Jane and John share one row, so they always get the same ratio.
                        Return GetWavTextRatio_21Points(7896, 6185, 4729, 3874, 3306, 2864, 2507, 2248, 2021, 1849, 1709, 1565, 1451, 1366, 1280, 1195, 1140, 1080, 1022, 968, 937)
                    Case "John (USEnglish) SAPI4 22kHz (TTS4.0)"
                        Return GetWavTextRatio_21Points(7896, 6185, 4729, 3874, 3306, 2864, 2507, 2248, 2021, 1849, 1709, 1565, 1451, 1366, 1280, 1195, 1140, 1080, 1022, 968, 937)
                    Case "Kate (British) SAPI4 22kHz (TTS4.0)"
                        ' Kate and Roger differ by at most 20 at any point, for example 5872
                        ' against 5852 at p005.
                        Return GetWavTextRatio_21Points(7323, 5872, 4410, 3681, 3082, 2710, 2349, 2051, 1898, 1723, 1506, 1366, 1318, 1181, 1129, 1085, 990, 942, 910, 858, 824)
                    Case "Roger (British) SAPI4 22kHz (TTS4.0)"
                        Return GetWavTextRatio_21Points(7310, 5852, 4416, 3681, 3084, 2714, 2350, 2053, 1903, 1725, 1508, 1369, 1320, 1183, 1132, 1088, 992, 944, 912, 860, 826)
                    Case "Helga (German) SAPI4 22kHz (TTS4.0)"
                        ' Helga and Gerhard stay within 7 of each other at every point.
                        Return GetWavTextRatio_21Points(9671, 7756, 5833, 4867, 4082, 3597, 3115, 2724, 2522, 2292, 2009, 1827, 1760, 1579, 1511, 1453, 1329, 1265, 1222, 1153, 1111)
                    Case "Gerhard (German) SAPI4 22kHz (TTS4.0)"
                        Return GetWavTextRatio_21Points(9674, 7763, 5837, 4869, 4080, 3600, 3113, 2727, 2526, 2296, 2011, 1828, 1761, 1579, 1511, 1452, 1329, 1265, 1222, 1154, 1112)
                    Case "Javier (Spanish) SAPI4 22kHz (TTS4.0)"
                        Return GetWavTextRatio_21Points(7937, 6216, 4754, 3892, 3322, 2878, 2517, 2256, 2028, 1856, 1717, 1570, 1457, 1368, 1283, 1197, 1146, 1082, 1023, 967, 941)
                    Case "Caroline (French) SAPI4 22kHz (TTS4.0)"
                        Return GetWavTextRatio_21Points(6701, 5251, 4016, 3288, 2806, 2433, 2130, 1909, 1718, 1572, 1455, 1329, 1233, 1162, 1089, 1018, 967, 920, 869, 823, 799)
                    Case "Pierre (French) SAPI4 22kHz (TTS4.0)"
                        Return GetWavTextRatio_21Points(8115, 6500, 4883, 4065, 3413, 2994, 2599, 2265, 2102, 1909, 1669, 1516, 1459, 1308, 1250, 1201, 1098, 1044, 1009, 951, 916)
                    Case "Lucy (British) SAPI4 22kHz (TTS4.0)"
                        Return GetWavTextRatio_21Points(6947, 5461, 4213, 3483, 2973, 2571, 2290, 2065, 1870, 1721, 1595, 1479, 1387, 1307, 1231, 1168, 1112, 1059, 1013, 973, 932)
                    Case "Heather (USEnglish) SAPI4 22kHz (TTS4.0)"
                        Return GetWavTextRatio_21Points(7145, 5614, 4329, 3577, 3053, 2636, 2349, 2117, 1916, 1762, 1633, 1514, 1419, 1337, 1258, 1194, 1136, 1081, 1035, 992, 950)
                    Case "Ryan (UsEnglish) SAPI4 22kHz (TTS4.0)"
                        Return GetWavTextRatio_21Points(7175, 5639, 4348, 3592, 3065, 2649, 2358, 2126, 1924, 1770, 1641, 1520, 1425, 1342, 1263, 1199, 1142, 1086, 1039, 996, 954)
                    Case "Bruno (French) SAPI4 22kHz (TTS4.0)"
                        Return GetWavTextRatio_21Points(6616, 5235, 4075, 3397, 2924, 2545, 2288, 2079, 1897, 1759, 1642, 1534, 1449, 1376, 1304, 1246, 1194, 1144, 1102, 1064, 1025)
                    Case "Claire (French) SAPI4 22kHz (TTS4.0)"
                        Return GetWavTextRatio_21Points(7014, 5546, 4314, 3593, 3090, 2689, 2415, 2193, 2000, 1852, 1728, 1614, 1523, 1445, 1369, 1307, 1252, 1199, 1154, 1114, 1073)
                    Case "Julie (French) SAPI4 22kHz (TTS4.0)"
                        Return GetWavTextRatio_21Points(6840, 5411, 4210, 3507, 3017, 2629, 2360, 2143, 1955, 1812, 1692, 1580, 1491, 1414, 1341, 1281, 1228, 1176, 1131, 1091, 1053)
                    Case "Bruno (French) SAPI5 (TTS5.1)"
                        ' These three SAPI5 French rows fall steadily and end between 983 and 1039
                        ' at rate 100.
                        Return GetWavTextRatio_21Points(6709, 6172, 5576, 5084, 4580, 4166, 3787, 3447, 3141, 2849, 2585, 2349, 2128, 1929, 1751, 1591, 1444, 1315, 1195, 1083, 983)
                    Case "Claire (French) SAPI5 (TTS5.1)"
                        Return GetWavTextRatio_21Points(7076, 6509, 5884, 5367, 4837, 4399, 4000, 3639, 3316, 3006, 2727, 2480, 2247, 2038, 1850, 1681, 1527, 1390, 1262, 1145, 1039)
                    Case "Julie (French) SAPI5 (TTS5.1)"
                        Return GetWavTextRatio_21Points(6925, 6367, 5760, 5248, 4727, 4300, 3911, 3559, 3243, 2939, 2665, 2423, 2196, 1992, 1808, 1643, 1492, 1360, 1234, 1119, 1018)
                    Case "Klaus (German) SAPI4 22kHz (TTS4.0)"
                        ' Klaus at rate 37 returns p035, which is 2442.
                        Return GetWavTextRatio_21Points(7426, 5909, 4635, 3889, 3369, 2959, 2671, 2442, 2243, 2090, 1961, 1844, 1750, 1669, 1590, 1527, 1469, 1415, 1368, 1326, 1286)
                    Case "Sarah (German) SAPI4 22kHz (TTS4.0)"
                        Return GetWavTextRatio_21Points(8144, 6471, 5066, 4243, 3670, 3215, 2901, 2647, 2427, 2259, 2118, 1987, 1884, 1793, 1708, 1638, 1575, 1514, 1463, 1417, 1371)
                    Case "Maria (Spanish) SAPI4 22kHz (TTS4.0)"
                        Return GetWavTextRatio_21Points(8764, 6901, 5337, 4422, 3783, 3279, 2927, 2645, 2400, 2213, 2056, 1910, 1795, 1694, 1599, 1521, 1451, 1383, 1327, 1275, 1225)
                    ' An unlisted SAPI 4 voice falls back to 10000 rather than failing.
                    Case Else
                        Return 10000
                End Select

            ' The rows below use the same 21-point order, from rate 1 to rate 100, as the version
            ' 40 table.
            Case 51
                Select Case TTSName_Str
                    Case "Microsoft Anna - English (United States) (TTS5.1)"
                        ' Anna runs from 7531 at rate 1 to 838 at rate 100; rate 37 returns p035,
                        ' which is 3481.
                        Return GetWavTextRatio_21Points(7531, 6718, 6064, 5406, 4829, 4327, 3888, 3481, 3110, 2798, 2504, 2245, 2011, 1801, 1615, 1447, 1298, 1162, 1041, 935, 838)
                    Case "Microsoft Lili - Chinese (China) (TTS5.1)"
                        ' Lili starts at 27204, about 3.6 times Anna's 7531.
                        Return GetWavTextRatio_21Points(27204, 24443, 21854, 19497, 17599, 15691, 14019, 12561, 11289, 10109, 9028, 8129, 7275, 6524, 5844, 5236, 4696, 4209, 3774, 3381, 3030)
                    Case "Microsoft Sam (TTS5.1)"
                        ' Sam, Mary and Mike end between 828 and 933 at rate 100.
                        Return GetWavTextRatio_21Points(8370, 7504, 6718, 6024, 5395, 4836, 4332, 3879, 3479, 3114, 2791, 2504, 2243, 2011, 1801, 1618, 1447, 1295, 1166, 1046, 933)
                    Case "Microsoft Mary (TTS5.1)"
                        Return GetWavTextRatio_21Points(7417, 6646, 5955, 5337, 4781, 4284, 3839, 3440, 3084, 2765, 2477, 2219, 1988, 1782, 1597, 1433, 1285, 1150, 1030, 926, 828)
                    Case "Microsoft Mike (TTS5.1)"
                        Return GetWavTextRatio_21Points(7575, 6789, 6081, 5451, 4886, 4377, 3921, 3516, 3151, 2823, 2526, 2266, 2030, 1820, 1631, 1463, 1312, 1176, 1054, 947, 848)
                    Case "Microsoft Simplified Chinese (TTS5.1)"
                        ' Simplified Chinese falls only to 7228, about 36% of its rate-1 value of
                        ' 20346, while Anna falls to about 11% of hers.
                        Return GetWavTextRatio_21Points(20346, 19533, 18719, 18303, 17483, 17073, 16246, 15416, 14984, 14143, 13726, 13294, 12464, 12056, 11241, 10434, 10021, 9214, 8823, 8020, 7228)
                    Case "ATT DTNV 1.4 Audrey16 (TTS5.1)"
                        ' These ATT names differ in word order and capitalisation from the version
                        ' 40 entries, and each table matches only its own spelling. Audrey16 here
                        ' gives 991 at rate 100, against 495 in the other table.
                        Return GetWavTextRatio_21Points(9263, 8270, 7381, 6598, 5906, 5258, 4697, 4195, 3746, 3342, 2953, 2666, 2378, 2126, 1907, 1700, 1529, 1357, 1216, 1095, 991)
                    Case "ATT DTNV 1.4 Charles16 (TTS5.1)"
                        Return GetWavTextRatio_21Points(8111, 7240, 6459, 5774, 5172, 4602, 4114, 3669, 3280, 2929, 2579, 2330, 2087, 1860, 1667, 1490, 1342, 1199, 1073, 976, 891)
                    Case "ATT DTNV 1.4 Crystal16 (TTS5.1)"
                        Return GetWavTextRatio_21Points(8618, 7694, 6877, 6134, 5503, 4889, 4373, 3903, 3490, 3116, 2744, 2487, 2223, 1982, 1769, 1588, 1425, 1275, 1135, 1036, 936)
                    Case "ATT DTNV 1.4 Mike16 (TTS5.1)"
                        Return GetWavTextRatio_21Points(8096, 7224, 6453, 5764, 5171, 4602, 4107, 3659, 3283, 2918, 2574, 2334, 2087, 1858, 1668, 1489, 1336, 1196, 1074, 986, 893)
                    Case "ATT DTNV 1.4 Klara16 (TTS5.1)"
                        Return GetWavTextRatio_21Points(8244, 7363, 6568, 5867, 5244, 4683, 4181, 3728, 3340, 2972, 2638, 2379, 2136, 1908, 1717, 1546, 1399, 1260, 1150, 1058, 987)
                    Case "ATT DTNV 1.4 Reiner16 (TTS5.1)"
                        Return GetWavTextRatio_21Points(9238, 8248, 7364, 6578, 5877, 5243, 4683, 4177, 3738, 3333, 2954, 2667, 2389, 2131, 1916, 1722, 1557, 1400, 1268, 1162, 1072)
                    Case "ATT DTNV 1.4 Alberto16 (TTS5.1)"
                        Return GetWavTextRatio_21Points(9955, 8891, 7937, 7086, 6336, 5651, 5043, 4508, 4024, 3591, 3177, 2865, 2563, 2281, 2037, 1823, 1632, 1457, 1306, 1181, 1071)
                    Case "ATT DTNV 1.4 Rosa16 (TTS5.1)"
                        Return GetWavTextRatio_21Points(9647, 8617, 7692, 6866, 6162, 5481, 4891, 4367, 3912, 3473, 3065, 2780, 2486, 2206, 1978, 1776, 1602, 1427, 1273, 1149, 1046)
                    Case "VW Kate (TTS5.1)"
                        ' VW Kate repeats values, for example 3092 at p030 through p040, so every
                        ' rate from 30 to 44 returns 3092.
                        Return GetWavTextRatio_21Points(5615, 4660, 3976, 3976, 3493, 3493, 3092, 3092, 3092, 2698, 2698, 2493, 2290, 2093, 1949, 1804, 1695, 1582, 1494, 1408, 1350)
                    Case "VW Paul (TTS5.1)"
                        Return GetWavTextRatio_21Points(5597, 4628, 3942, 3942, 3462, 3462, 3047, 3047, 3047, 2612, 2612, 2462, 2249, 2055, 1905, 1758, 1657, 1541, 1450, 1378, 1306)
                    Case "VW Lily (TTS5.1)"
                        ' VW Lily has no repeated points and falls from 18840 to 4618.
                        Return GetWavTextRatio_21Points(18840, 17076, 15647, 14414, 13365, 12506, 11752, 10993, 10426, 9854, 9232, 8424, 7760, 7093, 6620, 6145, 5766, 5388, 5100, 4813, 4618)
                    Case "VW Wang (TTS5.1)"
                        Return GetWavTextRatio_21Points(22345, 18546, 15834, 15834, 13925, 13925, 12341, 12341, 12342, 10883, 10883, 9964, 9178, 8388, 7822, 7260, 6809, 6358, 6021, 5683, 5444)
                    Case "VW Misaki (TTS5.1)"
                        Return GetWavTextRatio_21Points(15141, 12559, 10731, 10731, 9431, 9431, 8359, 8359, 8359, 7334, 7334, 6737, 6205, 5670, 5289, 4897, 4598, 4292, 4064, 3825, 3674)
                    Case "ScanSoft Mei-Ling_Full_22kHz (TTS5.1)"
                        ' The ScanSoft rows drop more sharply between p050 and p055 than between
                        ' other neighbours: Mei-Ling falls by 1190 there, against 486 for the step
                        ' before.
                        Return GetWavTextRatio_21Points(18017, 16676, 15288, 14113, 13101, 12225, 11459, 10782, 10181, 9643, 9157, 7967, 7045, 6316, 5727, 5233, 4818, 4464, 4158, 3890, 3655)
                    Case "ScanSoft Kyoko_Full_22kHz (TTS5.1)"
                        Return GetWavTextRatio_21Points(15637, 14471, 13269, 12246, 11369, 10609, 9945, 9359, 8837, 8369, 7947, 6914, 6114, 5481, 4970, 4542, 4182, 3874, 3608, 3377, 3173)
                    Case "ScanSoft Sin-Ji_Full_22kHz (TTS5.1)"
                        Return GetWavTextRatio_21Points(17090, 15817, 14503, 13385, 12427, 11596, 10870, 10229, 9666, 9150, 8691, 7560, 6685, 5991, 5434, 4967, 4574, 4238, 3948, 3695, 3472)
                    Case "ScanSoft Jennifer_Full_22kHz (TTS5.1)"
                        ' Jennifer at rate 50 returns 2607.
                        Return GetWavTextRatio_21Points(5126, 4744, 4349, 4015, 3728, 3479, 3260, 3068, 2898, 2745, 2607, 2268, 2006, 1798, 1630, 1490, 1372, 1272, 1184, 1109, 1042)
                    Case "ScanSoft Tom_Full_22kHz (TTS5.1)"
                        Return GetWavTextRatio_21Points(4625, 4280, 3924, 3622, 3363, 3139, 2942, 2768, 2614, 2476, 2352, 2046, 1809, 1622, 1471, 1344, 1238, 1147, 1068, 1000, 940)
                    Case "ScanSoft Daniel_Full_22kHz (TTS5.1)"
                        Return GetWavTextRatio_21Points(5196, 4808, 4409, 4069, 3778, 3525, 3304, 3109, 2936, 2781, 2642, 2298, 2034, 1823, 1652, 1510, 1391, 1288, 1200, 1123, 1056)
                    Case "ScanSoft Virginie_Full_22kHz (TTS5.1)"
                        Return GetWavTextRatio_21Points(4519, 4182, 3835, 3539, 3286, 3066, 2873, 2704, 2553, 2418, 2296, 1998, 1767, 1583, 1437, 1313, 1209, 1120, 1043, 976, 917)
                    Case "ScanSoft Sebastien_Full_22kHz (TTS5.1)"
                        Return GetWavTextRatio_21Points(4693, 4342, 3982, 3675, 3411, 3183, 2984, 2807, 2651, 2511, 2385, 2075, 1834, 1644, 1492, 1363, 1255, 1163, 1083, 1014, 952)
                    Case "ScanSoft Julie_Full_22kHz (TTS5.1)"
                        Return GetWavTextRatio_21Points(4691, 4342, 3980, 3675, 3412, 3183, 2984, 2808, 2651, 2511, 2385, 2075, 1835, 1644, 1492, 1363, 1255, 1163, 1083, 1013, 952)
                    Case "ScanSoft Steffi_Full_22kHz (TTS5.1)"
                        Return GetWavTextRatio_21Points(5546, 5133, 4705, 4344, 4033, 3764, 3528, 3320, 3135, 2969, 2820, 2453, 2170, 1945, 1763, 1612, 1484, 1375, 1281, 1198, 1126)
                    Case "ScanSoft Isabel_Full_22kHz (TTS5.1)"
                        Return GetWavTextRatio_21Points(4868, 4506, 4131, 3813, 3540, 3304, 3097, 2915, 2752, 2607, 2476, 2154, 1905, 1708, 1549, 1415, 1304, 1208, 1125, 1053, 990)
                    Case "Jane (USEnglish) SAPI5 (TTS5.1)"
                        ' Jane and John share one row in this table too.
                        Return GetWavTextRatio_21Points(7453, 6858, 6181, 5662, 5098, 4629, 4208, 3832, 3488, 3177, 2887, 2602, 2376, 2151, 1948, 1774, 1607, 1462, 1313, 1204, 1091)
                    Case "John (USEnglish) SAPI5 (TTS5.1)"
                        Return GetWavTextRatio_21Points(7453, 6858, 6181, 5662, 5098, 4629, 4208, 3832, 3488, 3177, 2887, 2602, 2376, 2151, 1948, 1774, 1607, 1462, 1313, 1204, 1091)
                    Case "Kate (British) SAPI5 (TTS5.1)"
                        ' Kate under this name gives 1027 at rate 100, against 824 for the SAPI4
                        ' Kate entry in the version 40 table.
                        Return GetWavTextRatio_21Points(6863, 6517, 5847, 5233, 4812, 4291, 3969, 3609, 3302, 2948, 2715, 2419, 2236, 2018, 1838, 1661, 1513, 1372, 1244, 1141, 1027)
                    Case "Roger (British) SAPI5 (TTS5.1)"
                        Return GetWavTextRatio_21Points(6867, 6522, 5851, 5234, 4814, 4293, 3971, 3608, 3300, 2950, 2714, 2422, 2241, 2019, 1840, 1663, 1512, 1371, 1244, 1141, 1027)
                    Case "Helga (German) SAPI5 (TTS5.1)"
                        ' Helga here starts at 9039, against 9671 for the SAPI4 Helga in the
                        ' version 40 table.
                        Return GetWavTextRatio_21Points(9039, 8578, 7701, 6898, 6342, 5678, 5255, 4780, 4373, 3904, 3597, 3218, 2976, 2689, 2450, 2218, 2017, 1834, 1665, 1526, 1377)
                    Case "Gerhard (German) SAPI5 (TTS5.1)"
                        Return GetWavTextRatio_21Points(9071, 8608, 7728, 6924, 6366, 5679, 5255, 4783, 4375, 3907, 3599, 3218, 2971, 2689, 2448, 2218, 2015, 1831, 1663, 1523, 1375)
                    Case "Javier (Spanish) SAPI5 (TTS5.1)"
                        Return GetWavTextRatio_21Points(7471, 6873, 6191, 5677, 5110, 4637, 4212, 3836, 3490, 3182, 2890, 2598, 2378, 2153, 1947, 1775, 1605, 1462, 1305, 1201, 1087)
                    Case "Caroline (French) SAPI5 (TTS5.1)"
                        Return GetWavTextRatio_21Points(6297, 5793, 5224, 4784, 4310, 3914, 3556, 3236, 2948, 2685, 2440, 2201, 2008, 1821, 1646, 1502, 1360, 1237, 1106, 1020, 923)
                    Case "Pierre (French) SAPI5 (TTS5.1)"
                        Return GetWavTextRatio_21Points(7572, 7184, 6457, 5799, 5329, 4755, 4402, 4000, 3655, 3262, 3005, 2689, 2483, 2241, 2035, 1843, 1674, 1518, 1380, 1262, 1136)
                    Case "Lucy (British) SAPI5 (TTS5.1)"
                        Return GetWavTextRatio_21Points(6763, 6218, 5619, 5123, 4617, 4200, 3821, 3476, 3165, 2871, 2608, 2371, 2150, 1949, 1769, 1608, 1459, 1328, 1204, 1092, 991)
                    Case "Heather (USEnglish) SAPI5 (TTS5.1)"
                        Return GetWavTextRatio_21Points(6959, 6400, 5782, 5273, 4749, 4320, 3928, 3576, 3259, 2956, 2684, 2440, 2211, 2005, 1820, 1654, 1502, 1366, 1240, 1125, 1022)
                    Case "Ryan (UsEnglish) SAPI5 (TTS5.1)"
                        Return GetWavTextRatio_21Points(6984, 6420, 5804, 5292, 4767, 4336, 3944, 3590, 3271, 2966, 2692, 2446, 2218, 2012, 1826, 1659, 1507, 1371, 1245, 1128, 1025)
                    Case "Klaus (German) SAPI5 (TTS5.1)"
                        Return GetWavTextRatio_21Points(7760, 7136, 6450, 5881, 5297, 4819, 4383, 3988, 3637, 3298, 2993, 2724, 2468, 2240, 2031, 1847, 1675, 1525, 1384, 1255, 1139)
                    Case "Sarah (German) SAPI4 22kHz (TTS4.0)"
                        Return GetWavTextRatio_21Points(8144, 6471, 5066, 4243, 3670, 3215, 2901, 2647, 2427, 2259, 2118, 1987, 1884, 1793, 1708, 1638, 1575, 1514, 1463, 1417, 1371)
                    Case "Maria (Spanish) SAPI5 (TTS5.1)"
                        Return GetWavTextRatio_21Points(8635, 7940, 7181, 6546, 5896, 5361, 4875, 4437, 4045, 3667, 3327, 3025, 2741, 2487, 2258, 2053, 1862, 1696, 1539, 1395, 1268)
                    Case "Cepstral Frank (TTS5.1)"
                        ' Frank drops from 2907 to 2238 between p050 and p055, and from 1279 to
                        ' 976 between p080 and p085.
                        Return GetWavTextRatio_21Points(9003, 7786, 6941, 6166, 5389, 4856, 4349, 3808, 3328, 3020, 2907, 2238, 2040, 1768, 1518, 1363, 1279, 976, 889, 759, 745)
                    Case "Cepstral Millie (TTS5.1)"
                        Return GetWavTextRatio_21Points(7818, 6739, 5969, 5175, 4647, 4204, 3838, 3523, 3210, 2998, 2855, 2330, 2044, 1814, 1642, 1490, 1360, 1203, 1150, 1055, 1016)
                    Case "Cepstral Lawrence (TTS5.1)"
                        ' Lawrence has the highest rate-1 value of the Cepstral rows, at 9729.
                        Return GetWavTextRatio_21Points(9729, 8396, 7505, 6437, 5784, 5182, 4769, 4387, 3948, 3684, 3547, 2788, 2418, 2134, 1910, 1731, 1590, 1332, 1298, 1180, 1152)
                    Case "Cepstral Dog (TTS5.1)"
                        Return GetWavTextRatio_21Points(8328, 7209, 6489, 5551, 5014, 4510, 4157, 3840, 3487, 3250, 3192, 2517, 2190, 1914, 1725, 1570, 1416, 1191, 1174, 1036, 1023)
                    Case "Cepstral Duchess (TTS5.1)"
                        Return GetWavTextRatio_21Points(8340, 7170, 6359, 5530, 4984, 4509, 4119, 3798, 3452, 3211, 3059, 2495, 2177, 1926, 1742, 1580, 1439, 1279, 1223, 1118, 1077)
                    Case "Cepstral Damien (TTS5.1)"
                        Return GetWavTextRatio_21Points(7734, 6690, 6105, 5127, 4618, 4082, 3809, 3499, 3131, 2959, 2894, 2130, 1867, 1648, 1442, 1304, 1229, 932, 923, 855, 841)
                    Case "Cepstral Shouty (TTS5.1)"
                        Return GetWavTextRatio_21Points(7794, 6739, 6089, 5193, 4676, 4196, 3909, 3618, 3268, 3093, 3040, 2386, 2112, 1865, 1668, 1513, 1405, 1147, 1122, 1035, 1016)
                    Case "Cepstral Whispery (TTS5.1)"
                        Return GetWavTextRatio_21Points(8110, 7013, 6337, 5401, 4864, 4368, 4065, 3760, 3408, 3224, 3169, 2486, 2197, 1947, 1735, 1582, 1458, 1201, 1178, 1073, 1056)
                    Case "Cepstral Callie (TTS5.1)"
                        ' Callie has the lowest rate-1 value of the Cepstral rows, at 7033.
                        Return GetWavTextRatio_21Points(7033, 6071, 5417, 4683, 4221, 3802, 3501, 3223, 2923, 2724, 2616, 2100, 1843, 1632, 1472, 1339, 1221, 1059, 1022, 932, 906)
                    Case "Cepstral David (TTS5.1)"
                        Return GetWavTextRatio_21Points(7390, 6392, 5798, 4913, 4422, 3945, 3669, 3374, 3027, 2853, 2802, 2119, 1850, 1650, 1447, 1325, 1226, 974, 964, 872, 861)
                    Case "Cepstral Diane (TTS5.1)"
                        Return GetWavTextRatio_21Points(8618, 7442, 6597, 5737, 5170, 4675, 4261, 3907, 3551, 3290, 3126, 2517, 2193, 1938, 1751, 1586, 1446, 1280, 1226, 1120, 1079)
                    Case "Cepstral Duncan (TTS5.1)"
                        Return GetWavTextRatio_21Points(9186, 7934, 7142, 6118, 5510, 4940, 4561, 4195, 3771, 3542, 3431, 2706, 2359, 2084, 1863, 1695, 1558, 1288, 1258, 1148, 1127)
                    Case "Cepstral Emily (TTS5.1)"
                        Return GetWavTextRatio_21Points(8316, 7171, 6361, 5533, 4983, 4512, 4139, 3808, 3463, 3225, 3069, 2502, 2190, 1935, 1750, 1585, 1445, 1281, 1225, 1123, 1082)
                    Case "Cepstral Linda (TTS5.1)"
                        Return GetWavTextRatio_21Points(7441, 6422, 5722, 4964, 4476, 4051, 3716, 3428, 3125, 2913, 2795, 2249, 1972, 1742, 1574, 1426, 1302, 1141, 1098, 1005, 971)
                    Case "Cepstral Robin (TTS5.1)"
                        Return GetWavTextRatio_21Points(7519, 6497, 5772, 5009, 4515, 4084, 3753, 3458, 3149, 2939, 2801, 2264, 1972, 1744, 1572, 1429, 1300, 1147, 1097, 1000, 966)
                    Case "Cepstral Walter (TTS5.1)"
                        Return GetWavTextRatio_21Points(7998, 6915, 6320, 5276, 4737, 4185, 3885, 3576, 3199, 3028, 2965, 2143, 1879, 1675, 1446, 1318, 1246, 926, 914, 847, 838)
                    Case "Cepstral William (TTS5.1)"
                        Return GetWavTextRatio_21Points(7713, 6672, 6079, 5100, 4590, 4051, 3778, 3476, 3110, 2951, 2893, 2149, 1881, 1660, 1457, 1321, 1240, 952, 944, 870, 859)
                    Case "Cepstral Amy (TTS5.1)"
                        Return GetWavTextRatio_21Points(7217, 6231, 5524, 4801, 4326, 3906, 3589, 3283, 2988, 2781, 2638, 2126, 1852, 1638, 1477, 1334, 1217, 1070, 1022, 939, 903)
                    Case "Cepstral Jean-Pierre (TTS5.1)"
                        Return GetWavTextRatio_21Points(8813, 7598, 6772, 5782, 5180, 4650, 4247, 3887, 3484, 3250, 3140, 2438, 2114, 1844, 1643, 1471, 1353, 1120, 1085, 998, 971)
                    Case "Cepstral Isabelle (TTS5.1)"
                        Return GetWavTextRatio_21Points(9565, 8210, 7196, 6250, 5606, 5048, 4581, 4179, 3789, 3489, 3275, 2647, 2291, 2002, 1810, 1635, 1485, 1319, 1262, 1153, 1110)
                    Case "Cepstral Matthias (TTS5.1)"
                        Return GetWavTextRatio_21Points(8766, 7573, 6822, 5833, 5258, 4715, 4374, 4029, 3630, 3414, 3318, 2579, 2260, 1993, 1785, 1618, 1489, 1224, 1198, 1095, 1064)
                    Case "Cepstral Katrin (TTS5.1)"
                        Return GetWavTextRatio_21Points(8939, 7724, 6848, 5945, 5360, 4854, 4423, 4076, 3721, 3469, 3302, 2663, 2317, 2042, 1846, 1678, 1525, 1348, 1293, 1179, 1136)
                    Case "Cepstral Marta (TTS5.1)"
                        Return GetWavTextRatio_21Points(9271, 8003, 7075, 6197, 5591, 5073, 4648, 4265, 3885, 3592, 3355, 2727, 2380, 2106, 1904, 1734, 1576, 1423, 1351, 1240, 1188)
                    Case "Cepstral Miguel (TTS5.1)"
                        Return GetWavTextRatio_21Points(7632, 6598, 5993, 5056, 4554, 4050, 3777, 3475, 3108, 2952, 2877, 2164, 1894, 1667, 1465, 1335, 1254, 971, 953, 882, 875)
                    Case "CMU Kal Diphone Voice (TTS5.1)"
                        ' Each point is about 0.9 times the one before it, from 8067 down to 899.
                        Return GetWavTextRatio_21Points(8067, 7228, 6477, 5803, 5199, 4659, 4174, 3740, 3351, 3003, 2691, 2411, 2161, 1936, 1735, 1555, 1393, 1248, 1119, 1002, 899)
                    Case "LH Michelle (TTS5.1)"
                        ' 3059 repeats from p040 to p060, so every rate from 40 to 64 returns
                        ' 3059. Michael's row stays within 4 of this one throughout.
                        Return GetWavTextRatio_21Points(4475, 4107, 4107, 3759, 3759, 3759, 3395, 3395, 3059, 3059, 3059, 3059, 3059, 2688, 2688, 2346, 2346, 2346, 1988, 1988, 1658)
                    Case "LH Michael (TTS5.1)"
                        Return GetWavTextRatio_21Points(4479, 4111, 4111, 3762, 3762, 3762, 3398, 3398, 3061, 3061, 3061, 3061, 3061, 2691, 2691, 2348, 2348, 2348, 1991, 1991, 1660)
                    ' An unlisted SAPI 5 voice gets the same 10000 fallback.
                    Case Else
                        Return 10000
                End Select
            ' Reaching here means an unset version gives the same value as an unknown voice, so a
            ' result of 10000 alone does not show which of the two happened.
            Case Else
                ' Any version other than 40 or 51 returns 10000 whatever the name.
                Return 10000

        End Select

    End Function

End Module
