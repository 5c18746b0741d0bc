/*
 * Shows the Win32 Save As common dialog through GetSaveFileName and adds two rows of radio buttons
 * to it, one for a text encoding and one for an MP3 bit rate. ShowDialog fills an OPENFILENAME
 * from the properties and public fields, records the screen of the active form, and installs
 * HookProc as the hook. While the modal call runs, HookProc handles three messages. On
 * WM_INITDIALOG it centers and enlarges the dialog, builds the rows and pre-selects buttons from
 * Mp3BitRate_UInt16 and RadioIndexMp3TextEncodingType_UInt16. On CDN_FILEOK it copies the checked
 * buttons back into those fields, and on WM_DESTROY it destroys the stored control handles.
 */
using System;
using System.Windows.Forms;
using System.Runtime.InteropServices;
using System.Drawing;

namespace DialogClass
{
	/// <summary>
	/// Callers set the title and label strings, the two choice fields and the properties, then call
	/// ShowDialog. Afterwards they read FileName, FilterIndex and the two choice fields, which are
	/// written back when the dialog reports CDN_FILEOK.
	/// </summary>
	public class SaveAs
	{
        /// <summary>
        /// Managed copy of the header that the lParam of a WM_NOTIFY points to. Only Code is read,
        /// and the two pointer-sized fields before it place Code at the right offset.
        /// </summary>
        private struct NMHDR
        {
            public IntPtr HwndFrom;
            public IntPtr IdFrom;
            public int Code;
        }

		const int BS_GROUPBOX = 7;
        const int BM_CLICK = 245;

		const int OFN_ENABLEHOOK = 32;						// Causes the lpfnHook function to receive messages intended for the common dialog box. The hook procedure then has the opportunity to respond to messages before the dialog box does. 
		const int OFN_EXPLORER = 524288;					// Use the new Explorer-style user interface.
		const int OFN_FILEMUSTEXIST = 4096;					// The user can type only names of existing files in the File Name entry field.
		const int OFN_HIDEREADONLY = 4;						// Hides the Read Only check box.
		const int OFN_CREATEPROMPT = 8192;					// If the user specifies a file that does not exist, this function prompts the user with a dialog box asking if the user wants to create the file.
		const int OFN_NOTESTFILECREATE = 65536;				// The file is not created before the dialog box is closed.
		const int OFN_OVERWRITEPROMPT = 2;					// Causes the Save As dialog box to generate a message box if the selected file already exists. The user must confirm whether to overwrite the file.
		const int OFN_PATHMUSTEXIST = 2048;					// The user can type only valid paths and file names.

		private const int SWP_NOSIZE = 0x0001;
		private const int SWP_NOMOVE = 0x0002;
		private const int SWP_NOZORDER = 0x0004;

        const int WM_INITDIALOG = 0x0110;
        const int WM_DESTROY = 0x0002;
        const int WM_SETFONT = 0x0030;
        const int WM_GETFONT = 0x0031;

        const int CBS_DROPDOWNLIST = 3;
        const int CBS_HASSTRINGS = 512;
        const int CB_ADDSTRING = 0x0143;
        const int CB_SETCURSEL = 0x014E;
        const int CB_GETCURSEL = 0x0147;

        const uint WS_VISIBLE = 0x10000000;
        const uint WS_CHILD = 0x40000000;

        /// <summary>
        /// Notification code, compared with NMHDR.Code inside WM_NOTIFY, that the dialog sends when
        /// the user accepts a file name.
        /// </summary>
        const int CDN_FILEOK = -606;
        const int WM_NOTIFY = 78;

        const int BS_RADIOBUTTON = 0x00000004;
        const int BS_AUTORADIOBUTTON = 0x00000009;
        const int DLGC_RADIOBUTTON = 64;

        const int BST_CHECKED = 0x0001;

        const int BM_GETCHECK = 0x00F0;

        private string m_Filter = "";
        private string m_DefaultExt = "";
        private string m_FileName = "";
        private string m_lpstrInitialDir = "";

		/// <summary>
		/// Window title of the dialog, passed as lpstrTitle.
		/// </summary>
		public string SaveAsTitle_Str;
        /// <summary>
        /// Label text shown before the encoding row, set on the STATIC control created in
        /// WM_INITDIALOG.
        /// </summary>
        public string SaveAsEncodingText_Str;
        /// <summary>
        /// Label text shown before the bit rate row.
        /// </summary>
        public string SaveAsMp3BitRateText_Str;

        /// <summary>
        /// Bit rate in kbps. WM_INITDIALOG reads it to choose the checked button: 32, 64 or 128,
        /// with any other value checking 32. CDN_FILEOK rewrites it from the checked button.
        /// </summary>
        public UInt16 Mp3BitRate_UInt16;
        /// <summary>
        /// Handles of the controls created in WM_INITDIALOG. A value of zero means no control is
        /// stored, and WM_DESTROY checks for that before destroying each one.
        /// </summary>
        private int m_LabelHandleMp3BitRate = 0;
        private int m_RadioButtonMp3BitRate1_Handle = 0;
        private int m_RadioButtonMp3BitRate2_Handle = 0;
        private int m_RadioButtonMp3BitRate3_Handle = 0;

        /// <summary>
        /// One-based choice for the encoding row, following the button order: 1 ANSI, 2 Unicode, 3
        /// Unicode big endian, 4 UTF-8. A value of 0 or anything above 4 checks ANSI, so it comes
        /// back as 1 after the user confirms.
        /// </summary>
        public UInt16 RadioIndexMp3TextEncodingType_UInt16;
        private int m_LabelHandleMp3TextEncodingType = 0;
        private int m_RadioButtonMp3TextEncodingType1_Handle = 0;
        private int m_RadioButtonMp3TextEncodingType2_Handle = 0;
        private int m_RadioButtonMp3TextEncodingType3_Handle = 0;
        private int m_RadioButtonMp3TextEncodingType4_Handle = 0;

		private int m_FilterIndex = 0;
		/// <summary>
		/// Screen holding the active form. ShowDialog sets it before GetSaveFileName runs so that
		/// WM_INITDIALOG can center the dialog on it.
		/// </summary>
		private System.Windows.Forms.Screen m_ActiveScreen;
        
	    /// <summary>
	    /// Blocks until the dialog closes. It returns false both on cancel and on error, and
	    /// CommDlgExtendedError tells the two apart.
	    /// </summary>
	    [DllImport("Comdlg32.dll", SetLastError=true, CharSet=CharSet.Auto)]
	    static extern bool GetSaveFileName(ref OPENFILENAME lpofn);
		
	    [DllImport("Comdlg32.dll")]
	    static extern int CommDlgExtendedError();
		
	    [DllImport("user32.dll")]
	    private static extern bool SetWindowPos(int hWnd, int hWndInsertAfter, int X, int Y, int cx, int cy, uint uFlags);

        [DllImport("user32.dll")]
        private static extern bool GetWindowRect(int hWnd, ref RECT lpRect);

        [DllImport("user32.dll")]
        private static extern int GetParent(int hWnd);

        [DllImport("user32.dll", CharSet = CharSet.Auto)]
        private static extern bool SetWindowText(int hWnd, string lpString);

        [DllImport("user32.dll")]
        private static extern int SendMessage(int hWnd, int Msg, int wParam, int lParam);

        [DllImport("user32.dll", CharSet = CharSet.Auto)]
        static extern int SendMessage(int hWnd, int Msg, int wParam, string lParam);

        [DllImport("user32.dll")]
        private static extern bool DestroyWindow(int hwnd);

        [DllImport("user32.dll", CharSet = CharSet.Auto)]
        static extern int GetDlgItem(int hDlg, int nIDDlgItem);

        [DllImport("user32.dll", CharSet = CharSet.Auto)]
        private static extern int CreateWindowEx(
            int dwExStyle,
            string lpClassName,
            string lpWindowName,
            uint dwStyle,
            int x,
            int y,
            int nWidth,
            int nHeight,
            int hWndParent,
            int hMenu,
            int hInstance,
            int lpParam);

        [DllImport("user32.dll")]
        private static extern bool ScreenToClient(int hWnd, ref POINT lpPoint);

        /// <summary>
        /// Hook for the Explorer-style dialog. hdlg is the hook's own child dialog, so the visible
        /// Save As window is reached through GetParent.
        /// </summary>
        private int HookProc(int hdlg, int msg, int wParam, IntPtr lParam)
        {
            switch (msg)
            {
                case WM_DESTROY:
                    {
                        // destroy the created dialog controls
                        if (m_LabelHandleMp3BitRate != 0)
                        {
                            DestroyWindow(m_LabelHandleMp3BitRate);
                        }
                        if (m_RadioButtonMp3BitRate1_Handle != 0)
                        {
                            DestroyWindow(m_RadioButtonMp3BitRate1_Handle);
                        }
                        if (m_RadioButtonMp3BitRate2_Handle != 0)
                        {
                            DestroyWindow(m_RadioButtonMp3BitRate2_Handle);
                        }
                        if (m_RadioButtonMp3BitRate3_Handle != 0)
                        {
                            DestroyWindow(m_RadioButtonMp3BitRate3_Handle);
                        }
                        if (m_LabelHandleMp3TextEncodingType != 0)
                        {
                            DestroyWindow(m_LabelHandleMp3TextEncodingType);
                        }
                        if (m_RadioButtonMp3TextEncodingType1_Handle != 0)
                        {
                            DestroyWindow(m_RadioButtonMp3TextEncodingType1_Handle);
                        }
                        if (m_RadioButtonMp3TextEncodingType2_Handle != 0)
                        {
                            DestroyWindow(m_RadioButtonMp3TextEncodingType2_Handle);
                        }
                        if (m_RadioButtonMp3TextEncodingType3_Handle != 0)
                        {
                            DestroyWindow(m_RadioButtonMp3TextEncodingType3_Handle);
                        }
                        if (m_RadioButtonMp3TextEncodingType4_Handle != 0)
                        {
                            DestroyWindow(m_RadioButtonMp3TextEncodingType4_Handle);
                        }
                    }
                    break;

                case WM_INITDIALOG:
                    {
                        System.Drawing.Rectangle showingScreen = m_ActiveScreen.Bounds;
                        RECT rect = new RECT();

                        // The parent of hdlg is the actual Save As window, which is moved, grown
                        // and given the new controls as children.
                        int hwnd = GetParent(hdlg);
                        GetWindowRect(hwnd, ref rect);

                        // Centers the window on the saved screen using its size before the growth
                        // below. Example: bounds Left 0, Right 1920, Top 0, Bottom 1080 and a 600
                        // by 400 window give left (1920 + 0 - 600) / 2 = 660 and top (1080 + 0 -
                        // 400) / 2 = 340. The window then becomes 464 high.
                        int left = (showingScreen.Right + showingScreen.Left - (rect.Right - rect.Left)) / 2;
                        int top = (showingScreen.Bottom + showingScreen.Top - (rect.Bottom - rect.Top)) / 2;

                        // The window keeps its width and grows by 32 + 32 pixels, one row for each
                        // of the two added choice rows. SWP_NOZORDER leaves the z-order unchanged.
                        SetWindowPos(hwnd, 0, left, top, rect.Right - rect.Left, rect.Bottom - rect.Top + 32 + 32, SWP_NOZORDER);

                        // The bottom-left corner of the control fetched as the file-type label is
                        // converted to the dialog's client coordinates in p3. It anchors both
                        // added rows.
                        int fileTypeLabelHandle = GetDlgItem(hwnd, 0x441);
                        RECT r3 = new RECT();
                        // POINT to place the labels, Combos, and buttons.
                        POINT p3 = new POINT();
                        GetWindowRect(fileTypeLabelHandle, ref r3);
                        p3.X = r3.Left;
                        p3.Y = r3.Bottom;
                        ScreenToClient(hwnd, ref p3);

                        // use the font of the Save as type label from the main dialog
                        // so that the labels and buttons will have the same font
                        // as the main dialog.
                        int dialogFont = SendMessage(fileTypeLabelHandle, WM_GETFONT, 0, 0);

                        // Each STATIC panel holds one row. Panel 1 starts 10 pixels below the
                        // anchor and panel 2 starts 40 below, each 30 high. With the anchor at y
                        // 300, the rows occupy 310 to 340 and 340 to 370.
                        int panelHandle1 = CreateWindowEx(0, "STATIC", "",
                            WS_VISIBLE | WS_CHILD,
                            p3.X, p3.Y + 10, 4000, 15 + 15,
                            hwnd, 0, 0, 0);
                        SetWindowText(panelHandle1, "");
                        int panelHandle2 = CreateWindowEx(0, "STATIC", "",
                            WS_VISIBLE | WS_CHILD,
                            p3.X, p3.Y + 20 + 20, 3000, 15 + 15,
                            hwnd, 0, 0, 0);
                        SetWindowText(panelHandle2, "");

                        int fileTypeComboHandle = GetDlgItem(hwnd, 0x470);
                        RECT r1 = new RECT();
                        // POINT to place the labels, Combos, and buttons.
                        POINT p1 = new POINT();
                        GetWindowRect(fileTypeComboHandle, ref r1);
                        p1.X = r1.Left;
                        p1.Y = r1.Bottom;
                        ScreenToClient(hwnd, ref p1);

                        POINT p2 = new POINT();           // this one describes the right
                        p2.X = r1.Right;
                        p2.Y = r1.Top;
                        ScreenToClient(hwnd, ref p2);

                        // Inside each panel the label takes x 0 to 90 and the buttons follow from
                        // left to right. In the encoding row they start at x 90, 160, 230 and 360,
                        // with the third 130 wide for its longer text.
                        int label1Handle = CreateWindowEx(0, "STATIC", "",
                            WS_VISIBLE | WS_CHILD, 0, 8, 90, 15 + 15,
                            panelHandle1, 0, 0, 0);
                        SetWindowText(label1Handle, SaveAsEncodingText_Str);
                        SendMessage(label1Handle, WM_SETFONT, dialogFont, 0);

                        // Each row's radio buttons have their own panel as parent. The auto radio
                        // buttons therefore group per panel, so checking an encoding does not
                        // clear the bit rate choice.
                        int rb1Handle = CreateWindowEx(0, "BUTTON", "",
                            WS_VISIBLE | WS_CHILD | BS_AUTORADIOBUTTON, 90, 0,
                            70, 15 + 15, panelHandle1, 0, 0, 0);
                        SendMessage(rb1Handle, WM_SETFONT, dialogFont, 0);
                        SetWindowText(rb1Handle, "ANSI");

                        int rb2Handle = CreateWindowEx(0, "BUTTON", "",
                            WS_VISIBLE | WS_CHILD | BS_AUTORADIOBUTTON, 90 + 70, 0,
                            70, 15 + 15, panelHandle1, 0, 0, 0);
                        SendMessage(rb2Handle, WM_SETFONT, dialogFont, 0);
                        SetWindowText(rb2Handle, "Unicode");

                        int rb3Handle = CreateWindowEx(0, "BUTTON", "",
                            WS_VISIBLE | WS_CHILD | BS_AUTORADIOBUTTON, 90 + 70 + 70, 0,
                            130, 15 + 15, panelHandle1, 0, 0, 0);
                        SendMessage(rb3Handle, WM_SETFONT, dialogFont, 0);
                        SetWindowText(rb3Handle, "Unicode big endian");

                        int rb4Handle = CreateWindowEx(0, "BUTTON", "",
                            WS_VISIBLE | WS_CHILD | BS_AUTORADIOBUTTON, 90 + 70 + 70 + 130, 0,
                            70, 15 + 15, panelHandle1, 0, 0, 0);
                        SendMessage(rb4Handle, WM_SETFONT, dialogFont, 0);
                        SetWindowText(rb4Handle, "UTF-8");

                        // The bit rate row repeats the same layout in panel 2, with three buttons
                        // at x 90, 160 and 230.
                        int label2Handle = CreateWindowEx(0, "STATIC", "",
                            WS_VISIBLE | WS_CHILD, 0, 8, 90, 15 + 15,
                            panelHandle2, 0, 0, 0);
                        SetWindowText(label2Handle, SaveAsMp3BitRateText_Str);
                        SendMessage(label2Handle, WM_SETFONT, dialogFont, 0);

                        int rb5Handle = CreateWindowEx(0, "BUTTON", "",
                            WS_VISIBLE | WS_CHILD | BS_AUTORADIOBUTTON, 90, 0,
                            70, 15 + 15, panelHandle2, 0, 0, 0);
                        SendMessage(rb5Handle, WM_SETFONT, dialogFont, 0);
                        SetWindowText(rb5Handle, "32 kbps");

                        int rb6Handle = CreateWindowEx(0, "BUTTON", "",
                            WS_VISIBLE | WS_CHILD | BS_AUTORADIOBUTTON, 90 + 70, 0,
                            70, 15 + 15, panelHandle2, 0, 0, 0);
                        SendMessage(rb6Handle, WM_SETFONT, dialogFont, 0);
                        SetWindowText(rb6Handle, "64 kbps");

                        int rb7Handle = CreateWindowEx(0, "BUTTON", "",
                            WS_VISIBLE | WS_CHILD | BS_AUTORADIOBUTTON, 90 + 70 + 70, 0,
                            70, 15 + 15, panelHandle2, 0, 0, 0);
                        SendMessage(rb7Handle, WM_SETFONT, dialogFont, 0);
                        SetWindowText(rb7Handle, "128 kbps");

                        // The handles are stored only after every control exists. Both CDN_FILEOK
                        // and WM_DESTROY rely on these fields.
                        m_LabelHandleMp3BitRate = label2Handle;
                        m_RadioButtonMp3BitRate1_Handle = rb5Handle;
                        m_RadioButtonMp3BitRate2_Handle = rb6Handle;
                        m_RadioButtonMp3BitRate3_Handle = rb7Handle;
                        m_LabelHandleMp3TextEncodingType = label1Handle;
                        m_RadioButtonMp3TextEncodingType1_Handle = rb1Handle;
                        m_RadioButtonMp3TextEncodingType2_Handle = rb2Handle;
                        m_RadioButtonMp3TextEncodingType3_Handle = rb3Handle;
                        m_RadioButtonMp3TextEncodingType4_Handle = rb4Handle;

                        // BM_CLICK checks the button as if the user had clicked it, and the auto
                        // radio button clears its siblings. A value such as 0 or 96 falls to the
                        // 32 kbps button.
                        switch (Mp3BitRate_UInt16)
                        {
                            case 32:
                                {
                                    SendMessage(m_RadioButtonMp3BitRate1_Handle, BM_CLICK, 0, 0);
                                }
                                break;
                            case 64:
                                {
                                    SendMessage(m_RadioButtonMp3BitRate2_Handle, BM_CLICK, 0, 0);
                                }
                                break;
                            case 128:
                                {
                                    SendMessage(m_RadioButtonMp3BitRate3_Handle, BM_CLICK, 0, 0);
                                }
                                break;
                            default:
                                {
                                    SendMessage(m_RadioButtonMp3BitRate1_Handle, BM_CLICK, 0, 0);
                                }
                                break;
                        }

                        // Index 1 to 4 picks the matching encoding button; anything else,
                        // including the default 0, checks ANSI.
                        switch (RadioIndexMp3TextEncodingType_UInt16)
                        {
                            case 1:
                                {
                                    SendMessage(m_RadioButtonMp3TextEncodingType1_Handle, BM_CLICK, 0, 0);
                                }
                                break;
                            case 2:
                                {
                                    SendMessage(m_RadioButtonMp3TextEncodingType2_Handle, BM_CLICK, 0, 0);
                                }
                                break;
                            case 3:
                                {
                                    SendMessage(m_RadioButtonMp3TextEncodingType3_Handle, BM_CLICK, 0, 0);
                                }
                                break;
                            case 4:
                                {
                                    SendMessage(m_RadioButtonMp3TextEncodingType4_Handle, BM_CLICK, 0, 0);
                                }
                                break;
                            default:
                                {
                                    SendMessage(m_RadioButtonMp3TextEncodingType1_Handle, BM_CLICK, 0, 0);
                                }
                                break;
                        }
                    }
                    break;

                case WM_NOTIFY:
                    {
                        // Every notification's lParam begins with this header, so reading only the
                        // header is enough to get Code.
                        NMHDR nmhdr = (NMHDR)Marshal.PtrToStructure(lParam, typeof(NMHDR));
                        // The bit rate and the encoding are written back only when the user
                        // confirms with CDN_FILEOK. If no button is checked, the field keeps its
                        // earlier value.
                        if (nmhdr.Code == CDN_FILEOK)
                        {
                            // User has pressed FileOpen or FileSave
                            int selection = SendMessage(m_RadioButtonMp3BitRate1_Handle, BM_GETCHECK, 0, 0);
                            // Only one button per row is checked, so exactly one assignment in
                            // each group takes effect.
                            if (selection == BST_CHECKED)
                            {
                                Mp3BitRate_UInt16 = 32;
                            }
                            selection = SendMessage(m_RadioButtonMp3BitRate2_Handle, BM_GETCHECK, 0, 0);
                            if (selection == BST_CHECKED)
                            {
                                Mp3BitRate_UInt16 = 64;
                            }
                            selection = SendMessage(m_RadioButtonMp3BitRate3_Handle, BM_GETCHECK, 0, 0);
                            if (selection == BST_CHECKED)
                            {
                                Mp3BitRate_UInt16 = 128;
                            }

                            // get the radio buttons' check status
                            selection = SendMessage(m_RadioButtonMp3TextEncodingType1_Handle, BM_GETCHECK, 0, 0);
                            if (selection == BST_CHECKED)
                            {
                                RadioIndexMp3TextEncodingType_UInt16 = 1;
                            }

                            selection = SendMessage(m_RadioButtonMp3TextEncodingType2_Handle, BM_GETCHECK, 0, 0);
                            if (selection == BST_CHECKED)
                            {
                                RadioIndexMp3TextEncodingType_UInt16 = 2;
                            }

                            selection = SendMessage(m_RadioButtonMp3TextEncodingType3_Handle, BM_GETCHECK, 0, 0);
                            if (selection == BST_CHECKED)
                            {
                                RadioIndexMp3TextEncodingType_UInt16 = 3;
                            }

                            selection = SendMessage(m_RadioButtonMp3TextEncodingType4_Handle, BM_GETCHECK, 0, 0);
                            if (selection == BST_CHECKED)
                            {
                                RadioIndexMp3TextEncodingType_UInt16 = 4;
                            }
                        }
                    }
                    break;

                default:
                    break;
            }

            // Zero is returned for every message; for CDN_FILEOK this leaves the chosen file name
            // accepted.
            return 0;

        }

		#region Properties
		/// <summary>
		/// Passed as lpstrDefExt. The dialog appends it when the typed name has no extension.
		/// </summary>
		public string DefaultExt 
		{
			get 
			{
				return m_DefaultExt;
			}
			set 
			{
				m_DefaultExt = value;
			}
		}
		
		/// <summary>
		/// Pairs of display text and pattern separated by '|', such as "MP3 files|*.mp3".
		/// ShowDialog turns the bars into null characters.
		/// </summary>
		public string Filter 
		{
			get 
			{
				return m_Filter;
			}
			
			set 
			{
				m_Filter = value;
			}
		}
		
		/// <summary>
		/// Name shown when the dialog opens; after OK it holds the path written back into
		/// lpstrFile.
		/// </summary>
		public string FileName  
		{

			get 
			{
				return m_FileName;
			}

			set 
			{
				m_FileName = value;
			}
		}
		
		/// <summary>
		/// Folder the dialog opens in, passed as lpstrInitialDir.
		/// </summary>
		public string lpstrInitialDir 
		{

			get 
			{
				return m_lpstrInitialDir;
			}

			set 
			{
				m_lpstrInitialDir = value;
			}
		}
		
		/// <summary>
		/// Selected filter pair, counted from 1 as in OPENFILENAME. After OK it holds the pair the
		/// user chose.
		/// </summary>
		public int FilterIndex 
		{

			get 
			{
				return m_FilterIndex;
			}

			set 
			{
				m_FilterIndex = value;
			}
		}
		
		#endregion

		#region Methods

		/// <summary>
		/// Shows the modal dialog. It returns OK with FileName and FilterIndex updated, or Cancel
		/// when the user closes it. Any other failure becomes an ApplicationException carrying the
		/// extended error code.
		/// </summary>
		public DialogResult ShowDialog() 
		{
			OPENFILENAME ofn = new OPENFILENAME();
			
			// lStructSize must match the marshaled size, which includes the three trailing
			// reserved fields. It is reduced below for non-NT platforms.
			ofn.lStructSize = Marshal.SizeOf(ofn);
			// Example: "MP3 files|*.mp3" becomes "MP3 files\0*.mp3\0". The terminator added during
			// marshaling then gives the double null that ends the filter list.
			ofn.lpstrFilter= (m_Filter+'\0').Replace('|', '\0');
			// lpstrFile also serves as the result buffer. The 512 padding spaces leave room for a
			// longer path, and nMaxFile gives the buffer length in characters.
			ofn.lpstrFile = m_FileName + new string(' ', 512);
			ofn.nMaxFile = ofn.lpstrFile.Length;
			ofn.lpstrInitialDir = m_lpstrInitialDir;
			ofn.FilterIndex = m_FilterIndex;
			// The name without its folder, padded the same way, serves as the file title buffer.
			ofn.lpstrFileTitle = System.IO.Path.GetFileName(m_FileName) + new string(' ', 512);
			ofn.nMaxFileTitle = ofn.lpstrFileTitle.Length;
			ofn.lpstrTitle = SaveAsTitle_Str;
			ofn.lpstrDefExt= m_DefaultExt;
			
			// Form.ActiveForm must be non-null here, or a NullReferenceException is thrown. Its
			// handle owns the dialog, and its screen is what WM_INITDIALOG centers on.
			ofn.hwndOwner = System.Windows.Forms.Form.ActiveForm.Handle;
			m_ActiveScreen = System.Windows.Forms.Screen.FromControl(System.Windows.Forms.Form.ActiveForm);
			
			// The combination of OFN_EXPLORER and OFN_ENABLEHOOK routes WM_INITDIALOG, WM_NOTIFY
			// and WM_DESTROY to HookProc.
			ofn.Flags = OFN_HIDEREADONLY | OFN_NOTESTFILECREATE | OFN_OVERWRITEPROMPT | OFN_PATHMUSTEXIST | OFN_EXPLORER | OFN_ENABLEHOOK;
			// The delegate is marshaled as a function pointer that the dialog calls during
			// GetSaveFileName below.
			ofn.lpfnHook = HookProc;

            if (Environment.OSVersion.Platform != PlatformID.Win32NT) 
			{
                // Non-NT platforms take the shorter structure without pvReserved, dwReserved and
                // FlagsEx, so three ints (12 bytes) are removed from the size.
                ofn.lStructSize = ofn.lStructSize - Marshal.SizeOf(typeof(int)) * 3;
			}
			
			if (GetSaveFileName(ref ofn) == false) 
			{
			    // An extended error of zero means the user cancelled; any other code is a failure
			    // and is thrown.
			    int err = CommDlgExtendedError();
			    if(err != 0)
			    {
			    	throw new ApplicationException("Couldn't show file open dialog - "+err.ToString());
			    }
			    return DialogResult.Cancel;
			}
				
			
			// m_FileName takes the path the dialog wrote back into lpstrFile.
			m_FileName = ofn.lpstrFile;
			m_FilterIndex = ofn.FilterIndex;
		
			return DialogResult.OK;
			
		}
		
		#endregion

        struct POINT
        {
            public int X;
            public int Y;
        }

        struct RECT
        {
            public int Left;
            public int Top;
            public int Right;
            public int Bottom;
        }

        /// <summary>
        /// Managed layout of the Win32 OPENFILENAME. Field order and sizes must match it exactly,
        /// because the struct is passed by reference to GetSaveFileName. CharSet.Auto gives its
        /// strings the same character width as the GetSaveFileName import.
        /// </summary>
        [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Auto)]
        struct OPENFILENAME 
        { 
        public int        lStructSize; 
        public IntPtr     hwndOwner; 
        public int        hInstance; 
        [MarshalAs(UnmanagedType.LPTStr)] 
        public String     lpstrFilter; 
        [MarshalAs(UnmanagedType.LPTStr)] 
        public String     lpstrCustomFilter; 
        public int        nMaxCustFilter; 
        public int        FilterIndex; 
        [MarshalAs(UnmanagedType.LPTStr)] 
        public String     lpstrFile; 
        public int        nMaxFile; 
        [MarshalAs(UnmanagedType.LPTStr)] 
        public String     lpstrFileTitle; 
        public int        nMaxFileTitle; 
        [MarshalAs(UnmanagedType.LPTStr)] 
        public String     lpstrInitialDir; 
        [MarshalAs(UnmanagedType.LPTStr)] 
        public String     lpstrTitle; 
        public int        Flags; 
        public short      nFileOffset; 
        public short      nFileExtension; 
        [MarshalAs(UnmanagedType.LPTStr)] 
        public String     lpstrDefExt; 
        public int        lCustData; 
        /// <summary>
        /// Hook delegate, marshaled as a function pointer to HookProc.
        /// </summary>
        public OFNHookProcDelegate   lpfnHook; 
        [MarshalAs(UnmanagedType.LPTStr)] 
        public String     lpTemplateName; 
        /// <summary>
        /// This field and the two after it exist only in the newer layout; ShowDialog cuts them off
        /// on non-NT platforms.
        /// </summary>
        public int		  pvReserved; 
        public int		  dwReserved; 
        public int        FlagsEx; 
		} 
				
			
        /// <summary>
        /// Signature Windows uses to call the hook: dialog handle, message, wParam and lParam, with
        /// an int result.
        /// </summary>
        private delegate int OFNHookProcDelegate(
			int hdlg,
			int msg,
			int wParam,
			IntPtr lParam);
	}
}
