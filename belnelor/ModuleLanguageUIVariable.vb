''' <summary>
''' Index table for the translated interface strings. Each field below is a position in z, so a
''' string is read as z(name); for example, z(About_Integer) is z(2) and z(Stop_Integer) is z(59).
''' </summary>
Module ModuleLanguageUIVariable

    ''' <summary>
    ''' Upper bound 300 gives 301 slots, indices 0 to 300. Every index below must stay in that
    ''' range; a value of 301 or more makes z(index) throw IndexOutOfRangeException. Slots start as
    ''' Nothing, so a slot never assigned hands Nothing to whoever reads it.
    ''' </summary>
    Public z(300) As String

    ''' <summary>
    ''' These are writable fields, not Const, so an assignment anywhere redirects every later lookup
    ''' through that name to another slot. Whatever fills z must use the same number for the same
    ''' text, or names read the wrong string. Keep each value unique, since two names sharing a
    ''' number read the same slot. No name here uses 0 or 1.
    ''' </summary>
    Public About_Integer As Integer = 2
    ''' <summary>
    ''' Each value from here rises by one up to
    ''' Watch_clipboard_and_try_to_read_aloud_the_text_fro_Integer at 73. With About at 2, that
    ''' makes 72 names on 72 back-to-back slots, so the nth name after About reads slot 2 + n. For
    ''' example, the tenth, Convert_each_paragraph_Repeat_times_Integer, reads z(12).
    ''' </summary>
    Public Auto_start_after_starting_Windows_Integer As Integer = 3
    Public Buy_Integer As Integer = 4
    Public Click_here_for_help_Integer As Integer = 5
    Public Click_here_to_download_Integer As Integer = 6
    Public Click_to_show_the_main_window_Integer As Integer = 7
    Public Change_Volume_Integer As Integer = 8
    Public Change_repeat_times_Integer As Integer = 9
    Public Change_the_speed_of_reading_aloud_Integer As Integer = 10
    Public Convert_a_WAV_file_to_MP3_Integer As Integer = 11
    Public Convert_each_paragraph_Repeat_times_Integer As Integer = 12
    Public Convert_text_to_MP3_or_WAV_file_Integer As Integer = 13

    ''' <summary>
    ''' The blank line above leaves the count unbroken: the name before it holds 13 and this one
    ''' holds 14. Inserting a name anywhere in this run would force every later value to shift, or
    ''' else a duplicate.
    ''' </summary>
    Public Convert_Selected_text_Integer As Integer = 14
    Public Convert_text_to_MP3_or_WAV_file_in_accordance_with_Integer As Integer = 15
    ''' <summary>
    ''' Copy_the_selected_text_Integer (16) and Copy_Integer (17) are separate slots. Changing the
    ''' string at one index leaves the text read through the other untouched, even where the two
    ''' names look related.
    ''' </summary>
    Public Copy_the_selected_text_Integer As Integer = 16
    Public Copy_Integer As Integer = 17
    Public Cut_Integer As Integer = 18
    Public Cut_selected_text_Integer As Integer = 19
    Public Delete_Integer As Integer = 20
    Public Delete_selected_text_Integer As Integer = 21
    Public Download_Integer As Integer = 22
    Public Download_voices_of_many_languages_Integer As Integer = 23
    Public During_the_conversion_an_unknown_error_occurred_in_Integer As Integer = 24
    Public Exit_Integer As Integer = 25
    Public Exit_GalteZo_after_reading_aloud_Immediately_Integer As Integer = 26
    Public File_Integer As Integer = 27
    Public Forum_Integer As Integer = 28
    Public Help_Integer As Integer = 29
    Public Help_online_Integer As Integer = 30
    ''' <summary>
    ''' Visual Basic identifiers ignore letter case, so a new field spelled like an existing one
    ''' except for case is the same name and will not compile as a second field. Select_All_Integer
    ''' (51), Select_all_text_Integer (52) and Select_All_Files_Integer (98) differ in more than
    ''' case, so all three coexist.
    ''' </summary>
    Public Monitor_clipboard_to_read_aloud_Integer As Integer = 31
    Public new_version_Integer As Integer = 32
    Public Open_Integer As Integer = 33
    Public Open_a_text_file_to_read_aloud_Integer As Integer = 34
    Public Options_Integer As Integer = 35
    Public Pause_Integer As Integer = 36
    Public Pause_reading_Integer As Integer = 37
    Public Paste_text_here_and_ready_to_read_aloud_Integer As Integer = 38
    Public Paste_text_into_the_TextBox_above_Integer As Integer = 39
    Public Please_rename_the_file_and_try_again_Integer As Integer = 40
    Public Speed_Integer As Integer = 41
    Public Repeat_Integer As Integer = 42
    Public Rightclick_to_open_the_tray_menu_Integer As Integer = 43
    Public Read_aloud_each_paragraph_Repeat_times_Integer As Integer = 44
    Public Read_aloud_the_list_of_files_Integer As Integer = 45
    Public Read_aloud_the_text_from_the_cursor_or_you_have_se_Integer As Integer = 46
    Public Read_aloud_the_text_in_accordance_with_paragraph_R_Integer As Integer = 47
    Public Resume_Integer As Integer = 48
    Public Resume_reading_aloud_Integer As Integer = 49
    Public Save_As_Integer As Integer = 50
    Public Select_All_Integer As Integer = 51
    Public Select_all_text_Integer As Integer = 52
    Public Select_a_voice_in_terms_of_language_Integer As Integer = 53
    Public Select_the_background_color_of_TextBox_Integer As Integer = 54
    Public Select_the_files_to_read_aloud_Integer As Integer = 55
    Public Select_the_font_and_color_of_TextBox_Integer As Integer = 56
    Public Set_Alarm_Clock_Integer As Integer = 57
    Public Slide_reading_aloud_words_Integer As Integer = 58
    Public Stop_Integer As Integer = 59
    Public Stop_reading_aloud_Integer As Integer = 60
    Public Stop_telling_time_Integer As Integer = 61
    Public Shutdown_PC_after_conversion_or_reading_aloud_Integer As Integer = 62
    ''' <summary>
    ''' If whatever fills z leaves slot 63 unassigned, this lookup yields Nothing. Joined with &amp;
    ''' in Visual Basic it adds no text to a string, but a member call on it such as .Length throws
    ''' NullReferenceException.
    ''' </summary>
    Public Text_can_not_be_converted_to_an_audio_file_Integer As Integer = 63
    Public Text_documents_Integer As Integer = 64
    Public Text_is_too_long_to_convert_Integer As Integer = 65
    Public Text_Length_Integer As Integer = 66
    Public TextBox_back_color_Integer As Integer = 67
    Public The_current_voice_Integer As Integer = 68
    Public Trial_version_can_only_read_aloud_or_convert_limit_Integer As Integer = 69
    Public TTS4_failed_to_create_the_audio_file_Integer As Integer = 70
    Public User_Guide_Integer As Integer = 71
    Public User_has_stopped_the_conversion_Integer As Integer = 72
    ''' <summary>
    ''' This is the last name of the first block, at 73. The next declared value is 76, so 74 and 75
    ''' stay unnamed between the two blocks.
    ''' </summary>
    Public Watch_clipboard_and_try_to_read_aloud_the_text_fro_Integer As Integer = 73
    ''' <summary>
    ''' From here numbering leaves gaps. Below 251, the slots that no name in this module uses are
    ''' 74, 75, 87, 88, 106, 107, 130, 131, 137, 138, 147, 148, 159, 160, 169, 170, 187, 188, 190,
    ''' 191, 213, 214, 217, 218, 222, 223, 232 to 234, 239 and 241. A new entry can take one of
    ''' these, or 251 to 300, without clashing.
    ''' </summary>
    Public All_rights_reserved_Integer As Integer = 76
    ''' <summary>
    ''' Author_Integer is 77, one past All_rights_reserved_Integer at 76. The blank line below does
    ''' not mark a gap: Close_Integer continues at 78.
    ''' </summary>
    Public Author_Integer As Integer = 77

    ''' <summary>
    ''' Close_Integer (78) and Close_this_window_Integer (79) sit next to each other but read
    ''' different slots. Close_this_window_and_open_the_folder_Integer is further on at 150.
    ''' </summary>
    Public Close_Integer As Integer = 78
    Public Close_this_window_Integer As Integer = 79
    Public Designed_for_Integer As Integer = 80

    Public Doubleclick_here_to_open_our_website_Integer As Integer = 81
    Public Doubleclick_here_to_send_an_email_to_the_author_Integer As Integer = 82
    Public Email_Integer As Integer = 83
    Public Technologies_Integer As Integer = 84
    Public Version_Integer As Integer = 85
    ''' <summary>
    ''' Website_Integer at 86 closes the 11-name run that began at 76. The next value is 89, leaving
    ''' 87 and 88 free.
    ''' </summary>
    Public Website_Integer As Integer = 86
    ''' <summary>
    ''' This run, 89 to 105, has no holes, so a new name placed inside it needs a free number taken
    ''' from the gaps listed above.
    ''' </summary>
    Public Conversion_Integer As Integer = 89
    Public Batch_convert_text_files_you_have_selected_to_MP3__Integer As Integer = 90
    Public Batch_convert_text_files_you_have_selected_to_WAV__Integer As Integer = 91
    Public Batch_convert_text_files_to_audio_files_Integer As Integer = 92
    Public Please_select_a_valid_folder_Integer As Integer = 93
    Public Please_select_at_least_one_text_file_Integer As Integer = 94
    Public Please_select_the_text_files_to_convert_Integer As Integer = 95
    Public Press_the_Ctrl_key_and_use_the_mouse_to_select_the_Integer As Integer = 96
    Public Select_Integer As Integer = 97
    Public Select_All_Files_Integer As Integer = 98
    Public Select_all_the_text_files_above_Integer As Integer = 99
    Public Select_output_folder_Integer As Integer = 100
    Public Source_Text_files_Integer As Integer = 101
    Public Stop_Conversion_Integer As Integer = 102
    Public The_Conversion_is_complete_Integer As Integer = 103
    Public Type_of_text_encoding_Integer As Integer = 104
    ''' <summary>
    ''' The run from 89 ends here at 105. The next line jumps to 108, so 106 and 107 are unused.
    ''' </summary>
    Public Using_the_default_player_to_play_Integer As Integer = 105
    ''' <summary>
    ''' Access_our_website_Integer starts a run that climbs by one to Voice_quality_Integer at 129,
    ''' 22 names in all. Slots 130 and 131 follow unused before Back_Integer at 132.
    ''' </summary>
    Public Access_our_website_Integer As Integer = 108
    Public Chinese_English_Spanish_French_Japanese_etc_Integer As Integer = 109
    Public Click_here_you_can_also_select_the_voice_Integer As Integer = 110
    Public Click_here_to_visit_our_website_Integer As Integer = 111
    Public How_to_select_the_voice_Integer As Integer = 112
    Public How_to_read_aloud_more_languages_Integer As Integer = 113
    Public How_to_convert_text_files_to_MP3_files_in_batches_Integer As Integer = 114
    Public Install_the_appropriate_language_voice_on_your_PC_Integer As Integer = 115
    Public Look_at_the_bottom_right_of_the_screen_there_is_an_Integer As Integer = 116
    Public More_information_on_our_website_Integer As Integer = 117
    Public Notice_Integer As Integer = 118
    Public On_our_website_Integer As Integer = 119
    Public Read_aloud_the_MS_Word_document_Integer As Integer = 120
    Public Read_aloud_the_WordPerfect_document_Integer As Integer = 121
    Public Read_the_details_online_Integer As Integer = 122
    Public Text_to_speech_engine_determines_the_quality_of_vo_Integer As Integer = 123
    Public The_application_icon_Integer As Integer = 124
    Public The_error_files_Integer As Integer = 125
    Public The_file_type_Integer As Integer = 126
    Public There_is_a_clipboard_monitor_within_this_software__Integer As Integer = 127
    Public To_add_these_icons_in_your_toolbar_in_MS_Word_or_W_Integer As Integer = 128
    Public Voice_quality_Integer As Integer = 129
    Public Back_Integer As Integer = 132
    Public Basic_use_Integer As Integer = 133
    Public Have_you_read_this_information_Integer As Integer = 134
    Public Installing_Integer As Integer = 135
    ''' <summary>
    ''' Next_Integer at 136 ends the five-name run 132 to 136. Apply_all_settings_Integer then
    ''' resumes at 139, with 137 and 138 skipped.
    ''' </summary>
    Public Next_Integer As Integer = 136
    Public Apply_all_settings_Integer As Integer = 139
    Public Background_color_Integer As Integer = 140
    Public Bottom_text_color_Integer As Integer = 141
    Public Central_text_color_Integer As Integer = 142
    Public Default_color_for_the_main_interface_Integer As Integer = 143
    Public Enable_key_sequence_of_the_Stop_button_Integer As Integer = 144
    Public Key_Integer As Integer = 145
    Public User_defined_Integer As Integer = 146
    ''' <summary>
    ''' Cancel_Integer at 149 follows User_defined_Integer at 146, leaving 147 and 148 free. From
    ''' here the run reaches Time_Integer at 158: 10 names.
    ''' </summary>
    Public Cancel_Integer As Integer = 149
    Public Close_this_window_and_open_the_folder_Integer As Integer = 150
    Public Converted_file_Integer As Integer = 151
    Public File_Size_Integer As Integer = 152
    Public Open_Folder_Integer As Integer = 153
    Public Play_Integer As Integer = 154
    Public Play_this_audio_file_Integer As Integer = 155
    Public Voice_Integer As Integer = 156
    Public Seconds_Integer As Integer = 157
    ''' <summary>
    ''' Time_Integer (158) and Time_is_Integer (185) are distinct indices. Text placed in one slot
    ''' never shows through the other name.
    ''' </summary>
    Public Time_Integer As Integer = 158
    Public Can_not_find_the_TTS_engine_Download_free_TTS_engi_Integer As Integer = 161
    Public Click_here_to_select_a_language_Integer As Integer = 162
    Public Click_here_to_select_a_voice_Integer As Integer = 163
    Public For_the_effectiveness_of_the_newly_installed_voice_Integer As Integer = 164
    Public List_of_voices_Integer As Integer = 165
    Public The_browser_will_open_our_website_to_download_the__Integer As Integer = 166
    Public The_computer_will_shut_down_Integer As Integer = 167
    Public Windows_Vista_can_not_use_Integer As Integer = 168
    ''' <summary>
    ''' After Windows_Vista_can_not_use_Integer at 168, 169 and 170 are skipped.
    ''' V_15_minutes_Integer opens a run of 16 names, 171 to 186.
    ''' </summary>
    Public V_15_minutes_Integer As Integer = 171
    Public V_30_minutes_Integer As Integer = 172
    Public V_60_minutes_Integer As Integer = 173
    Public Advanced_settings_Integer As Integer = 174
    Public Basic_Settings_Integer As Integer = 175
    Public Every_day_read_aloud_at_the_time_Integer As Integer = 176
    Public Every_hour_read_aloud_at_the_time_Integer As Integer = 177
    Public minutes_Integer As Integer = 178
    Public Read_aloud_sentence_Integer As Integer = 179
    Public Select_a_short_wav_file_if_you_like_Integer As Integer = 180
    Public Ring_file_Integer As Integer = 181
    Public Ring_file_does_not_exist_Integer As Integer = 182
    Public Ring_Integer As Integer = 183
    Public Test_sentence_Integer As Integer = 184
    Public Time_is_Integer As Integer = 185
    Public times_Integer As Integer = 186
    ''' <summary>
    ''' Automatic_Shut_Down_Integer at 189 stands alone. The free pairs 187–188 and 190–191 sit on
    ''' either side, and the next name, Begin_Integer, holds 192.
    ''' </summary>
    Public Automatic_Shut_Down_Integer As Integer = 189
    ''' <summary>
    ''' Begin_Integer opens the longest run after the first block: 192 to Slideshow_interval_Integer
    ''' at 212, 21 names. Slots 213 and 214 follow free.
    ''' </summary>
    Public Begin_Integer As Integer = 192
    Public Begin_to_read_aloud_the_words_one_by_one_Integer As Integer = 193
    Public Change_the_background_color_Integer As Integer = 194
    Public does_not_exist_Please_check_it_Integer As Integer = 195
    Public Doubleclick_to_restore_the_default_window_Integer As Integer = 196
    Public Doubleclick_to_restore_the_full_window_Integer As Integer = 197
    Public Edit_Integer As Integer = 198
    Public Edit_word_list_file_Integer As Integer = 199
    Public Font_Integer As Integer = 200
    Public Fullscreen_as_reading_aloud_Integer As Integer = 201
    Public Full_window_Integer As Integer = 202
    Public is_empty_Integer As Integer = 203
    Public Next_word_Integer As Integer = 204
    Public Previous_word_Integer As Integer = 205
    Public Random_Integer As Integer = 206
    Public Read_aloud_the_following_Integer As Integer = 207
    Public Read_aloud_the_previous_Integer As Integer = 208
    Public Read_aloud_words_at_random_Integer As Integer = 209
    Public Select_file_Integer As Integer = 210
    Public Select_the_file_of_words_Integer As Integer = 211
    Public Slideshow_interval_Integer As Integer = 212
    Public Doubleclick_to_select_the_folder_Integer As Integer = 215
    ''' <summary>
    ''' File_list_Integer at 216 ends the pair 215–216. Close_the_tray_menu_Integer resumes at 219,
    ''' so 217 and 218 stay free.
    ''' </summary>
    Public File_list_Integer As Integer = 216
    Public Close_the_tray_menu_Integer As Integer = 219
    Public Click_here_to_download_more_voices_in_terms_of_lan_Integer As Integer = 220
    Public Batch_convert_text_files_to_MP3_or_WAV_files_Integer As Integer = 221
    ''' <summary>
    ''' Complete_Integer resumes at 224 after Batch_convert_text_files_to_MP3_or_WAV_files_Integer
    ''' at 221, skipping 222 and 223. The run then goes to 231.
    ''' </summary>
    Public Complete_Integer As Integer = 224
    Public Compress_Integer As Integer = 225
    Public Convert_WAV_to_MP3_Integer As Integer = 226
    Public Folder_does_not_exist_Please_check_it_Integer As Integer = 227
    Public MP3_file_name_Integer As Integer = 228
    Public Start_conversion_Integer As Integer = 229
    Public Select_a_wav_file_Integer As Integer = 230
    Public The_file_does_not_exist_please_check_it_Integer As Integer = 231
    ''' <summary>
    ''' Numbers 232 to 234 are skipped before this entry, the widest gap below 251.
    ''' </summary>
    Public Convert_selection_to_MP3_or_WAV_file_Integer As Integer = 235
    Public Paste_Integer As Integer = 236
    ''' <summary>
    ''' Shut_Down_Integer (237) and Automatic_Shut_Down_Integer (189) are separate slots 48 apart.
    ''' Each must be filled on its own.
    ''' </summary>
    Public Shut_Down_Integer As Integer = 237
    Public Settings_Integer As Integer = 238
    ''' <summary>
    ''' Value 240 stands alone between free slots 239 and 241. The digits inside the name play no
    ''' part in the lookup, which uses only the assigned 240.
    ''' </summary>
    Public Read_aloud_at_intervals_of_19700724_minutes_Integer As Integer = 240
    ''' <summary>
    ''' Click_Convert_to_convert_text_to_mp3_Integer at 242 starts the last run, 9 names ending at
    ''' 250.
    ''' </summary>
    Public Click_Convert_to_convert_text_to_mp3_Integer As Integer = 242
    Public Convert_Integer As Integer = 243
    Public Click_on_Read_aloud_to_read_aloud_Integer As Integer = 244
    Public Read_aloud_Integer As Integer = 245
    Public Click_File_menu_select_Batch_convert_text_files_to_Integer As Integer = 246
    Public Batch_convert_text_files_to_MP3_Integer As Integer = 247
    Public Click_Select_Voice_to_select_the_voice_in_terms_of_Integer As Integer = 248
    ''' <summary>
    ''' Counting every run gives 218 names from 2 to 250. Of z's 301 slots, 83 are then unnamed: 0
    ''' and 1, the 31 gaps below 251, and the 50 above.
    ''' </summary>
    Public Click_Select_Voice_button_Integer As Integer = 249
    ''' <summary>
    ''' 250 is the highest index named here, which leaves the 50 slots from 251 to 300 free below
    ''' the bound of z.
    ''' </summary>
    Public Select_Voice_Integer As Integer = 250

End Module
