/* Stands in for the user32, kernel32, advapi32, winmm and comdlg32 functions the program and DialogClass declare (mapped by Mono <dllmap>). */
#define _GNU_SOURCE
#include <dirent.h>
#include <errno.h>
#include <fcntl.h>
#include <pthread.h>
#include <signal.h>
#include <spawn.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/wait.h>
#include <time.h>
#include <unistd.h>
#include <X11/Xlib.h>
#include <X11/keysym.h>
#include <X11/extensions/Xfixes.h>

extern char **environ;

/* ---------------- kernel32 ---------------- */

/* Windows language IDs of the locale named in LANG; "xx_YY" entries before the "xx" ones. */
static const struct { const char *locale; unsigned short id; } lang_ids[] = {
    {"en_GB", 0x0809}, {"en_AU", 0x0C09}, {"en_CA", 0x1009}, {"en_NZ", 0x1409}, {"en_IE", 0x1809},
    {"de_CH", 0x0807}, {"de_AT", 0x0C07}, {"zh_TW", 0x0404}, {"zh_HK", 0x0C04}, {"zh_SG", 0x1004},
    {"zh_MO", 0x1404}, {"fr_BE", 0x080C}, {"fr_CA", 0x0C0C}, {"fr_CH", 0x100C}, {"es_MX", 0x080A},
    {"it_CH", 0x0810}, {"nl_BE", 0x0813}, {"pt_BR", 0x0416}, {"sv_FI", 0x081D},
    {"en", 0x0409}, {"de", 0x0407}, {"zh", 0x0804}, {"fr", 0x040C}, {"es", 0x0C0A}, {"it", 0x0410},
    {"ja", 0x0411}, {"ko", 0x0412}, {"ru", 0x0419}, {"nl", 0x0413}, {"pt", 0x0816}, {"pl", 0x0415},
    {"sv", 0x041D}, {"da", 0x0406}, {"fi", 0x040B}, {"nb", 0x0414}, {"no", 0x0414}, {"nn", 0x0814},
    {"cs", 0x0405}, {"sk", 0x041B}, {"sl", 0x0424}, {"hr", 0x041A}, {"bg", 0x0402}, {"ro", 0x0418},
    {"el", 0x0408}, {"lt", 0x0427}, {"lv", 0x0426}, {"uk", 0x0422}, {"id", 0x0421}, {"fil", 0x0464},
    {"tl", 0x0464},
};

unsigned short GetSystemDefaultLangID(void)
{
    const char *lang = getenv("LANG");
    char lc[16] = "", l[16] = "";
    if (lang) {
        size_t n = strcspn(lang, ".@");
        if (n < sizeof lc) { memcpy(lc, lang, n); lc[n] = 0; }
        n = strcspn(lc, "_");
        memcpy(l, lc, n); l[n] = 0;
    }
    for (size_t i = 0; i < sizeof lang_ids / sizeof lang_ids[0]; i++)
        if (strcmp(lang_ids[i].locale, lc) == 0 || strcmp(lang_ids[i].locale, l) == 0) return lang_ids[i].id;
    return 0x0409;
}

/* The pseudo-handle of the calling process, as on Windows. */
intptr_t GetCurrentProcess(void) { return -1; }

/* No handle the program holds is ever signalled here: the wait runs out (INFINITE waits for ever). */
int64_t WaitForSingleObject(int hHandle, int dwMilliseconds)
{
    if (dwMilliseconds == -1) for (;;) pause();
    struct timespec t = {dwMilliseconds / 1000, (long)(dwMilliseconds % 1000) * 1000000L};
    while (nanosleep(&t, &t) == -1 && errno == EINTR) {}
    return 0x102; /* WAIT_TIMEOUT */
}

/* The global atom table: strings (case-insensitive) with reference counts, atoms from 0xC000. */
static struct { char *name; int refs; } *atoms;
static int natoms;

unsigned short GlobalAddAtomA(const char *lpString)
{
    for (int i = 0; i < natoms; i++)
        if (atoms[i].refs && strcasecmp(atoms[i].name, lpString) == 0) { atoms[i].refs++; return 0xC000 + i; }
    atoms = realloc(atoms, (natoms + 1) * sizeof *atoms);
    atoms[natoms].name = strdup(lpString);
    atoms[natoms].refs = 1;
    return 0xC000 + natoms++;
}

int GlobalDeleteAtom(int nAtom)
{
    int i = (nAtom & 0xFFFF) - 0xC000;
    if (i < 0 || i >= natoms || atoms[i].refs == 0) return nAtom;
    if (--atoms[i].refs == 0) { free(atoms[i].name); atoms[i].name = NULL; }
    return 0;
}

/* ---------------- advapi32 / shutdown ---------------- */

static intptr_t next_token = 0x100;

int OpenProcessToken(intptr_t h, int acc, intptr_t *phtok)
{
    *phtok = next_token;
    next_token += 4;
    return 1;
}

int LookupPrivilegeValueA(const char *host, const char *name, int64_t *pluid)
{
    if (strcmp(name, "SeShutdownPrivilege") != 0) { errno = 1313; return 0; } /* ERROR_NO_SUCH_PRIVILEGE */
    *pluid = 19; /* SE_SHUTDOWN_PRIVILEGE */
    return 1;
}

int AdjustTokenPrivileges(intptr_t htok, int disall, void *newst, int len, void *prev, void *relen)
{
    errno = 0; /* ERROR_SUCCESS: every privilege asked for was granted */
    return 1;
}

int ExitWindowsEx(int flg, int rea)
{
    static const char *const action[] = {"log off", "shut down", "restart", "restart"};
    fprintf(stderr, "ExitWindowsEx: %s requested (flags 0x%X%s%s%s, reason 0x%X); the machine is left running\n",
            (flg & 8) ? "power off" : action[flg & 3], flg, (flg & 4) ? " EWX_FORCE" : "",
            (flg & 0x10) ? " EWX_FORCEIFHUNG" : "", (flg & 8) ? " EWX_POWEROFF" : "", rea);
    return 1;
}

/* ---------------- user32: hotkeys and the clipboard chain, through X11 ---------------- */

#define WM_DRAWCLIPBOARD 0x0308
#define WM_HOTKEY 0x0312

/* One X connection of our own, served by x_thread; x_mu guards it and the tables below. */
static Display *xd;
static pthread_mutex_t x_mu = PTHREAD_MUTEX_INITIALIZER;
static int x_fixes_event, x_error;
static Atom x_post;
static XErrorHandler x_prev_handler;
static struct { int hwnd, id, vkey, mods; KeyCode code; unsigned state; } hotkeys[64];
static int nhotkeys;
static intptr_t clipboard_viewer; /* head of the clipboard viewer chain */

/* Errors of our connection (a key another client holds) are noted; others go to Mono's handler. */
static int x_error_handler(Display *d, XErrorEvent *e)
{
    if (d != xd) return x_prev_handler ? x_prev_handler(d, e) : 0;
    x_error = e->error_code;
    return 0;
}

/* Mono's X11 Windows Forms takes a _SWF_PostMessageAtom client message as a posted message. */
static void post(intptr_t hwnd, long msg, long wParam, long lParam)
{
    XEvent e;
    memset(&e, 0, sizeof e);
    e.xclient.type = ClientMessage;
    e.xclient.window = hwnd;
    e.xclient.message_type = x_post;
    e.xclient.format = 32;
    e.xclient.data.l[0] = hwnd;
    e.xclient.data.l[1] = msg;
    e.xclient.data.l[2] = wParam;
    e.xclient.data.l[3] = lParam;
    XSendEvent(xd, hwnd, False, 0, &e);
    XFlush(xd);
}

/* Grabbed key presses post WM_HOTKEY, a new owner of CLIPBOARD posts WM_DRAWCLIPBOARD: once a
   copy, as Mono takes the selection again for each format of one copy, at the same time stamp. */
static void *x_thread(void *arg)
{
    Time copied = 0;
    for (;;) {
        XEvent e;
        XNextEvent(xd, &e); /* Xlib (1.8) is thread-safe: the other threads' requests go on meanwhile */
        pthread_mutex_lock(&x_mu);
        if (e.type == KeyPress) {
            for (int i = 0; i < nhotkeys; i++)
                if (hotkeys[i].code == e.xkey.keycode && hotkeys[i].state == (e.xkey.state & (ShiftMask | ControlMask | Mod1Mask)))
                    post(hotkeys[i].hwnd, WM_HOTKEY, hotkeys[i].id, hotkeys[i].vkey << 16 | hotkeys[i].mods);
        } else if (e.type == x_fixes_event + XFixesSelectionNotify && clipboard_viewer &&
                   ((XFixesSelectionNotifyEvent *)&e)->owner != None &&
                   ((XFixesSelectionNotifyEvent *)&e)->selection_timestamp != copied) {
            copied = ((XFixesSelectionNotifyEvent *)&e)->selection_timestamp;
            post(clipboard_viewer, WM_DRAWCLIPBOARD, 0, 0);
        }
        pthread_mutex_unlock(&x_mu);
    }
    return NULL;
}

/* Takes x_mu, opening the connection and starting its thread the first time; 0 without a display. */
static int x_lock(void)
{
    int err;
    pthread_t t;
    pthread_mutex_lock(&x_mu);
    if (xd) return 1;
    if (!(xd = XOpenDisplay(NULL))) return 0;
    if (!XFixesQueryExtension(xd, &x_fixes_event, &err)) { XCloseDisplay(xd); xd = NULL; return 0; }
    x_post = XInternAtom(xd, "_SWF_PostMessageAtom", False);
    XFixesSelectSelectionInput(xd, DefaultRootWindow(xd), XInternAtom(xd, "CLIPBOARD", False), XFixesSetSelectionOwnerNotifyMask);
    XSync(xd, False); /* in force before the caller goes on, so that its next copy is seen */
    x_prev_handler = XSetErrorHandler(x_error_handler);
    pthread_create(&t, NULL, x_thread, NULL);
    pthread_detach(t);
    return 1;
}

/* Sends the caller's requests to the X server and gives x_mu back. */
static void x_unlock(void)
{
    if (xd) XFlush(xd);
    pthread_mutex_unlock(&x_mu);
}

/* The grab holds with CapsLock (Lock) and NumLock (Mod2) on as well. */
static void grab(KeyCode code, unsigned state, int on)
{
    static const unsigned locks[] = {0, LockMask, Mod2Mask, LockMask | Mod2Mask};
    for (int i = 0; i < 4; i++)
        if (on) XGrabKey(xd, code, state | locks[i], DefaultRootWindow(xd), False, GrabModeAsync, GrabModeAsync);
        else XUngrabKey(xd, code, state | locks[i], DefaultRootWindow(xd));
}

/* The key codes GetKeyCode gives: digits, letters, F1-F12 (112-123). */
static KeySym vk_keysym(int vk)
{
    if (vk >= '0' && vk <= '9') return vk;
    if (vk >= 'A' && vk <= 'Z') return vk + 'a' - 'A';
    if (vk >= 112 && vk <= 123) return XK_F1 + vk - 112;
    return NoSymbol;
}

/* Fails, as on Windows, for a key already registered or held by another client. */
int RegisterHotKey(int hwnd, int id, int fsModifiers, int vkey)
{
    unsigned state = (fsModifiers & 1 ? Mod1Mask : 0) | (fsModifiers & 2 ? ControlMask : 0) | (fsModifiers & 4 ? ShiftMask : 0);
    int ok = x_lock() && vk_keysym(vkey) != NoSymbol && nhotkeys < 64;
    KeyCode code = ok ? XKeysymToKeycode(xd, vk_keysym(vkey)) : 0;
    ok = code != 0;
    for (int i = 0; ok && i < nhotkeys; i++) ok = hotkeys[i].code != code || hotkeys[i].state != state;
    if (ok) {
        x_error = 0;
        grab(code, state, 1);
        XSync(xd, False);
        ok = !x_error;
        if (!ok) grab(code, state, 0);
    }
    if (ok) {
        hotkeys[nhotkeys].hwnd = hwnd; hotkeys[nhotkeys].id = id;
        hotkeys[nhotkeys].vkey = vkey; hotkeys[nhotkeys].mods = fsModifiers;
        hotkeys[nhotkeys].code = code; hotkeys[nhotkeys++].state = state;
    }
    x_unlock();
    return ok;
}

int UnregisterHotKey(int hwnd, int id)
{
    int found = 0;
    x_lock();
    for (int i = nhotkeys - 1; i >= 0; i--)
        if (hotkeys[i].hwnd == hwnd && hotkeys[i].id == id) {
            grab(hotkeys[i].code, hotkeys[i].state, 0);
            hotkeys[i] = hotkeys[--nhotkeys];
            found = 1;
        }
    x_unlock();
    return found;
}

intptr_t SetClipboardViewer(intptr_t hwnd)
{
    x_lock();
    intptr_t next = clipboard_viewer;
    clipboard_viewer = hwnd;
    x_unlock();
    return next;
}

int ChangeClipboardChain(intptr_t hwnd, intptr_t hwndNext)
{
    pthread_mutex_lock(&x_mu);
    if (clipboard_viewer == hwnd) clipboard_viewer = hwndNext;
    pthread_mutex_unlock(&x_mu);
    return 0;
}

/* ---------------- user32: other windows ---------------- */

/* No other copy's window can be found through X11 here. */
int FindWindowEx(int hWnd1, int hWnd2, const char *lpsz1, const char *lpsz2) { return 0; }

/* The form asking for it is already the active one. */
int SetForegroundWindow(intptr_t hwnd) { return 1; }

int GetCursorPos(int *lpPoint)
{
    Display *d = XOpenDisplay(NULL);
    if (!d) return 0;
    Window root, child;
    int x, y, wx, wy;
    unsigned mask;
    int ok = XQueryPointer(d, DefaultRootWindow(d), &root, &child, &x, &y, &wx, &wy, &mask);
    XCloseDisplay(d);
    if (ok) { lpPoint[0] = x; lpPoint[1] = y; }
    return ok;
}

/* ---------------- user32: the windows of the Save As dialog ---------------- */

#define WM_DESTROY 0x0002
#define WM_SETTEXT 0x000C
#define WM_SETFONT 0x0030
#define WM_GETFONT 0x0031
#define WM_NOTIFY 0x004E
#define WM_INITDIALOG 0x0110
#define CB_ADDSTRING 0x0143
#define CB_GETCURSEL 0x0147
#define CB_SETCURSEL 0x014E
#define BM_GETCHECK 0x00F0
#define BM_SETCHECK 0x00F1
#define BM_CLICK 0x00F5
#define BS_GROUPBOX 7
#define BS_AUTORADIOBUTTON 9
#define WS_GROUP 0x00020000u
#define WS_CHILD 0x40000000u
#define WS_VISIBLE 0x10000000u
#define WS_POPUP 0x80000000u
#define WS_CAPTION 0x00C00000u
#define WS_SYSMENU 0x00080000u
#define SWP_NOSIZE 1
#define SWP_NOMOVE 2
#define HWND_BASE 0x10010
#define DIALOG_FONT 0x0A0A0010 /* the dialog font the dialog's own controls carry */

typedef struct {
    int used, parent, id, font, checked, cursel, nitems;
    unsigned style;
    int x, y, w, h;     /* relative to the parent's client area; screen for top-level windows */
    int cx, cy;         /* client area origin inside the window (frame and caption) */
    char cls[32];
    char *text, **items;
} Wnd;

static Wnd *wnds;
static int nwnds;

static Wnd *wnd(int hwnd)
{
    int i = (hwnd - HWND_BASE) / 2;
    if (hwnd < HWND_BASE || (hwnd - HWND_BASE) % 2 || i >= nwnds || !wnds[i].used) return NULL;
    return &wnds[i];
}

/* Screen position of a window's client area. */
static void client_origin(Wnd *w, int *x, int *y)
{
    Wnd *p = wnd(w->parent);
    *x = w->x + w->cx;
    *y = w->y + w->cy;
    if (p) {
        int px, py;
        client_origin(p, &px, &py);
        *x += px;
        *y += py;
    }
}

int SendMessage(int hWnd, int Msg, int wParam, intptr_t lParam);

int CreateWindowEx(int dwExStyle, const char *lpClassName, const char *lpWindowName, unsigned dwStyle,
                   int x, int y, int nWidth, int nHeight, int hWndParent, int hMenu, int hInstance, int lpParam)
{
    if ((dwStyle & WS_CHILD) && !wnd(hWndParent)) return 0;
    wnds = realloc(wnds, (nwnds + 1) * sizeof *wnds);
    Wnd *w = &wnds[nwnds];
    memset(w, 0, sizeof *w);
    w->used = 1;
    w->parent = hWndParent;
    w->id = hMenu;
    w->style = dwStyle;
    w->x = x; w->y = y; w->w = nWidth; w->h = nHeight;
    w->cursel = -1;
    snprintf(w->cls, sizeof w->cls, "%s", lpClassName);
    w->text = strdup(lpWindowName ? lpWindowName : "");
    return HWND_BASE + 2 * nwnds++;
}

int DestroyWindow(int hwnd)
{
    Wnd *w = wnd(hwnd);
    if (!w) return 0;
    for (int i = 0; i < nwnds; i++)
        if (wnds[i].used && wnds[i].parent == hwnd) DestroyWindow(HWND_BASE + 2 * i);
    w->used = 0;
    free(w->text);
    for (int i = 0; i < w->nitems; i++) free(w->items[i]);
    free(w->items);
    return 1;
}

int GetDlgItem(int hDlg, int nIDDlgItem)
{
    for (int i = 0; i < nwnds; i++)
        if (wnds[i].used && wnds[i].parent == hDlg && wnds[i].id == nIDDlgItem) return HWND_BASE + 2 * i;
    return 0;
}

int GetParent(int hWnd)
{
    Wnd *w = wnd(hWnd);
    return w ? w->parent : 0;
}

int GetWindowRect(int hWnd, int *r)
{
    Wnd *w = wnd(hWnd);
    if (!w) return 0;
    int x, y;
    client_origin(w, &x, &y);
    r[0] = x - w->cx; r[1] = y - w->cy;
    r[2] = r[0] + w->w; r[3] = r[1] + w->h;
    return 1;
}

int ScreenToClient(int hWnd, int *p)
{
    Wnd *w = wnd(hWnd);
    if (!w) return 0;
    int x, y;
    client_origin(w, &x, &y);
    p[0] -= x; p[1] -= y;
    return 1;
}

int SetWindowPos(int hWnd, int hWndInsertAfter, int X, int Y, int cx, int cy, unsigned uFlags)
{
    Wnd *w = wnd(hWnd);
    if (!w) return 0;
    if (!(uFlags & SWP_NOMOVE)) { w->x = X; w->y = Y; }
    if (!(uFlags & SWP_NOSIZE)) { w->w = cx; w->h = cy; }
    return 1;
}

int SetWindowText(int hWnd, const char *lpString)
{
    return wnd(hWnd) ? SendMessage(hWnd, WM_SETTEXT, 0, (intptr_t)lpString) : 0;
}

static int starts_group(Wnd *w)
{
    return (w->style & WS_GROUP) || (strcasecmp(w->cls, "BUTTON") == 0 && (w->style & 0xF) == BS_GROUPBOX);
}

/* lParam is a string pointer only for WM_SETTEXT and CB_ADDSTRING; other callers pass a 32-bit int. */
int SendMessage(int hWnd, int Msg, int wParam, intptr_t lParam)
{
    Wnd *w = wnd(hWnd);
    if (!w) return 0;
    switch (Msg) {
    case WM_SETTEXT:
        free(w->text);
        w->text = strdup(lParam ? (const char *)lParam : "");
        return 1;
    case WM_SETFONT:
        w->font = wParam;
        return 0;
    case WM_GETFONT:
        return w->font;
    case CB_ADDSTRING:
        w->items = realloc(w->items, (w->nitems + 1) * sizeof *w->items);
        w->items[w->nitems] = strdup((const char *)lParam);
        return w->nitems++;
    case CB_SETCURSEL:
        w->cursel = (wParam >= 0 && wParam < w->nitems) ? wParam : -1;
        return w->cursel;
    case CB_GETCURSEL:
        return w->cursel;
    case BM_GETCHECK:
        return w->checked;
    case BM_SETCHECK:
        w->checked = wParam;
        return 0;
    case BM_CLICK:
        if ((w->style & 0xF) == BS_AUTORADIOBUTTON) {
            /* The group runs from the last group start at or before this button to the next one. */
            int me = (hWnd - HWND_BASE) / 2, first = me;
            for (int i = me; i >= 0; i--)
                if (wnds[i].used && wnds[i].parent == w->parent) {
                    first = i;
                    if (starts_group(&wnds[i])) break;
                }
            for (int i = first; i < nwnds; i++) {
                if (!wnds[i].used || wnds[i].parent != w->parent) continue;
                if (i > me && starts_group(&wnds[i])) break;
                if (i != me && (wnds[i].style & 0xF) == BS_AUTORADIOBUTTON) SendMessage(HWND_BASE + 2 * i, BM_SETCHECK, 0, 0);
            }
            SendMessage(hWnd, BM_SETCHECK, 1, 0);
        }
        return 0;
    }
    return 0;
}

/* ---------------- comdlg32: GetSaveFileName ---------------- */

/* OPENFILENAME as DialogClass.SaveAs lays it out (int where Windows has handles and LPARAM). */
typedef int (*HookProc)(int hdlg, int msg, int wParam, intptr_t lParam);
typedef struct {
    int32_t lStructSize;
    intptr_t hwndOwner;
    int32_t hInstance;
    char *lpstrFilter, *lpstrCustomFilter;
    int32_t nMaxCustFilter, nFilterIndex;
    char *lpstrFile;
    int32_t nMaxFile;
    char *lpstrFileTitle;
    int32_t nMaxFileTitle;
    char *lpstrInitialDir, *lpstrTitle;
    int32_t Flags;
    int16_t nFileOffset, nFileExtension;
    char *lpstrDefExt;
    int32_t lCustData;
    HookProc lpfnHook;
    char *lpTemplateName;
    int32_t pvReserved, dwReserved, FlagsEx;
} OpenFileName;

/* The notify header as on Windows: two pointer-sized fields, then the code. */
typedef struct {
    struct { intptr_t hwndFrom, idFrom; int32_t code; } hdr;
    OpenFileName *lpOFN;
    char *pszFile;
} OfNotify;

#define OFN_ENABLEHOOK 0x20
#define CDN_FILEOK (-606)
#define FNERR_BUFFERTOOSMALL 0x3003

static int dlg_error;

int CommDlgExtendedError(void) { return dlg_error; }

/* The pattern of the 1-based filter entry, or NULL. */
static const char *filter_pattern(const char *f, int index)
{
    for (int i = 1; f && *f; i++) {
        const char *pattern = f + strlen(f) + 1;
        if (i == index) return pattern;
        if (!*pattern) break;
        f = pattern + strlen(pattern) + 1;
    }
    return NULL;
}

static void to_slashes(char *s)
{
    for (; *s; s++) if (*s == '\\') *s = '/';
}

/* Shows nothing: the user accepts the proposed name and the chosen file type; the hook sees the
   dialog's windows and messages as on Windows. */
int GetSaveFileName(OpenFileName *o)
{
    HookProc hook = (o->Flags & OFN_ENABLEHOOK) ? o->lpfnHook : NULL;
    OfNotify nfy;
    dlg_error = 0;

    /* The Save As window, its hook child dialog and the controls a user works with. */
    int frame = CreateWindowEx(0, "#32770", o->lpstrTitle ? o->lpstrTitle : "Save As",
                               WS_POPUP | WS_VISIBLE | WS_CAPTION | WS_SYSMENU,
                               0, 0, 560, 400, (int)o->hwndOwner, 0, 0, 0);
    wnd(frame)->cx = 3; wnd(frame)->cy = 22;
    int hdlg = CreateWindowEx(0, "#32770", "", WS_CHILD | WS_VISIBLE, 0, 0, 0, 0, frame, 0, 0, 0);
    char name[4096];
    snprintf(name, sizeof name, "%s", o->lpstrFile ? o->lpstrFile : "");
    for (size_t n = strlen(name); n && name[n - 1] == ' '; n--) name[n - 1] = 0;
    static const struct { const char *cls, *text; int id, x, y, w, h; } ctl[] = {
        {"STATIC", "File &name:", 0x442, 8, 300, 88, 13}, {"COMBOBOX", NULL, 0x47C, 100, 296, 320, 21},
        {"BUTTON", "&Save", 1, 440, 296, 75, 23}, {"STATIC", "Save as &type:", 0x441, 8, 330, 88, 13},
        {"COMBOBOX", "", 0x470, 100, 326, 320, 21}, {"BUTTON", "Cancel", 2, 440, 326, 75, 23},
    };
    for (size_t i = 0; i < sizeof ctl / sizeof ctl[0]; i++) {
        int h = CreateWindowEx(0, ctl[i].cls, ctl[i].text ? ctl[i].text : name, WS_CHILD | WS_VISIBLE,
                               ctl[i].x, ctl[i].y, ctl[i].w, ctl[i].h, frame, ctl[i].id, 0, 0);
        SendMessage(h, WM_SETFONT, DIALOG_FONT, 0);
    }
    int types = GetDlgItem(frame, 0x470);
    for (const char *f = o->lpstrFilter; f && *f;) {
        const char *pattern = f + strlen(f) + 1;
        SendMessage(types, CB_ADDSTRING, 0, (intptr_t)f);
        if (!*pattern) break;
        f = pattern + strlen(pattern) + 1;
    }
    SendMessage(types, CB_SETCURSEL, o->nFilterIndex > 0 ? o->nFilterIndex - 1 : 0, 0);

    if (hook) hook(hdlg, WM_INITDIALOG, 0, (intptr_t)o);

    /* The user presses Save: the name in the box becomes a full path with the type's extension. */
    char path[8192];
    snprintf(name, sizeof name, "%s", wnd(GetDlgItem(frame, 0x47C))->text);
    to_slashes(name);
    if (name[0] == '/') {
        snprintf(path, sizeof path, "%s", name);
    } else {
        char dir[4096];
        if (o->lpstrInitialDir && *o->lpstrInitialDir) snprintf(dir, sizeof dir, "%s", o->lpstrInitialDir);
        else if (!getcwd(dir, sizeof dir)) dir[0] = 0;
        to_slashes(dir);
        size_t n = strlen(dir);
        snprintf(path, sizeof path, "%s%s%s", dir, (n && dir[n - 1] == '/') ? "" : "/", name);
    }
    /* A type the list does not hold (Mono passes the filter only up to its first '\0') stays as proposed. */
    int sel = SendMessage(types, CB_GETCURSEL, 0, 0), index = sel >= 0 ? sel + 1 : o->nFilterIndex;
    char *base = strrchr(path, '/') + 1;
    if (!strchr(base, '.')) {
        const char *pattern = filter_pattern(o->lpstrFilter, index), *ext = NULL;
        size_t n = 0;
        if (pattern && strncmp(pattern, "*.", 2) == 0) {
            n = strcspn(pattern + 2, ";");
            if (n && strcspn(pattern + 2, "*?") >= n) ext = pattern + 2;
        }
        if (!ext && o->lpstrDefExt && *o->lpstrDefExt) { ext = o->lpstrDefExt; n = strlen(ext); }
        if (ext) snprintf(base + strlen(base), path + sizeof path - base - strlen(base), ".%.*s", (int)n, ext);
    }
    int ok = strlen(path) < (size_t)o->nMaxFile;
    if (ok) {
        strcpy(o->lpstrFile, path);
        o->nFileOffset = base - path;
        char *dot = strrchr(base, '.');
        o->nFileExtension = dot ? dot + 1 - path : strlen(path);
        o->nFilterIndex = index;
        if (o->lpstrFileTitle && strlen(base) < (size_t)o->nMaxFileTitle) strcpy(o->lpstrFileTitle, base);
        if (hook) {
            nfy.hdr.hwndFrom = frame;
            nfy.hdr.idFrom = 0;
            nfy.hdr.code = CDN_FILEOK;
            nfy.lpOFN = o;
            nfy.pszFile = NULL;
            hook(hdlg, WM_NOTIFY, 0, (intptr_t)&nfy);
        }
    } else {
        dlg_error = FNERR_BUFFERTOOSMALL;
    }

    if (hook) hook(hdlg, WM_DESTROY, 0, 0);
    DestroyWindow(frame);
    return ok;
}

/* ---------------- winmm: PlaySound ---------------- */

#define SND_ASYNC 0x1
#define SND_LOOP 0x8
#define SND_PURGE 0x40

static pthread_mutex_t snd_mu = PTHREAD_MUTEX_INITIALIZER;
static pthread_cond_t snd_cv = PTHREAD_COND_INITIALIZER;
static unsigned snd_gen;  /* bumped to stop the sound that is playing */
static pid_t snd_pid;     /* the aplay playing it */

static uint32_t le32(const unsigned char *b) { return b[0] | b[1] << 8 | b[2] << 16 | (uint32_t)b[3] << 24; }

/* Seconds of sound in a WAV file: data bytes / byte rate. */
static double wav_seconds(const char *path)
{
    FILE *f = fopen(path, "rb");
    unsigned char h[16];
    uint32_t rate = 0, data = 0;
    if (!f) return 0;
    if (fread(h, 1, 12, f) == 12)
        while (fread(h, 1, 8, f) == 8) {
            uint32_t size = le32(h + 4);
            if (memcmp(h, "data", 4) == 0) { data = size; break; }
            if (memcmp(h, "fmt ", 4) == 0 && size >= 12) {
                if (fread(h, 1, 12, f) != 12) break;
                rate = le32(h + 8);
                size -= 12;
            }
            fseek(f, size + (size & 1), SEEK_CUR);
        }
    fclose(f);
    return rate ? (double)data / rate : 0;
}

/* Copies the WAV into dir as 1 + the highest NNNNNN.wav there. */
static int copy_numbered(const char *path, const char *dir)
{
    int in = open(path, O_RDONLY), out = -1;
    char dst[4096], buf[65536];
    ssize_t n;
    if (in < 0) return 0;
    while (out < 0) {
        int max = 0;
        DIR *d = opendir(dir);
        struct dirent *e;
        while (d && (e = readdir(d)))
            if (strlen(e->d_name) == 10 && strspn(e->d_name, "0123456789") == 6 && strcmp(e->d_name + 6, ".wav") == 0 &&
                atoi(e->d_name) > max)
                max = atoi(e->d_name);
        if (d) closedir(d);
        snprintf(dst, sizeof dst, "%s/%06d.wav", dir, max + 1);
        out = open(dst, O_WRONLY | O_CREAT | O_EXCL, 0644);
        if (out < 0 && errno != EEXIST) { close(in); return 0; }
    }
    while ((n = read(in, buf, sizeof buf)) > 0)
        if (write(out, buf, n) != n) break;
    close(in);
    return close(out) == 0 && n == 0;
}

/* Plays the file once unless stopped (generation gen is gone); 1 if it was played. */
static int play_once(const char *path, unsigned gen)
{
    const char *dir = getenv("BELNELOR_SOUND_DIR");
    int ok;
    pthread_mutex_lock(&snd_mu);
    if (gen != snd_gen) { pthread_mutex_unlock(&snd_mu); return 0; }
    if (dir && *dir) {
        ok = copy_numbered(path, dir);
        /* The device is busy for as long as the sound lasts. */
        double secs = ok ? wav_seconds(path) : 0;
        struct timespec end;
        clock_gettime(CLOCK_REALTIME, &end);
        end.tv_sec += (time_t)secs;
        end.tv_nsec += (long)((secs - (time_t)secs) * 1e9);
        if (end.tv_nsec >= 1000000000L) { end.tv_sec++; end.tv_nsec -= 1000000000L; }
        while (gen == snd_gen && pthread_cond_timedwait(&snd_cv, &snd_mu, &end) != ETIMEDOUT) {}
        pthread_mutex_unlock(&snd_mu);
        return ok;
    }
    pid_t pid;
    char *argv[] = {"aplay", "-q", (char *)path, NULL};
    ok = posix_spawnp(&pid, "aplay", NULL, NULL, argv, environ) == 0;
    if (ok) snd_pid = pid;
    pthread_mutex_unlock(&snd_mu);
    if (!ok) return 0;
    int st = 0;
    while (waitpid(pid, &st, 0) == -1 && errno == EINTR) {}
    pthread_mutex_lock(&snd_mu);
    if (snd_pid == pid) snd_pid = 0;
    pthread_mutex_unlock(&snd_mu);
    return WIFEXITED(st) && WEXITSTATUS(st) == 0;
}

static void stop_sound(void)
{
    pthread_mutex_lock(&snd_mu);
    snd_gen++;
    if (snd_pid > 0) kill(snd_pid, SIGTERM);
    pthread_cond_broadcast(&snd_cv);
    pthread_mutex_unlock(&snd_mu);
}

struct sound_job { unsigned gen; int loop; char path[]; };

static void *sound_thread(void *arg)
{
    struct sound_job *j = arg;
    while (play_once(j->path, j->gen) && j->loop) {}
    free(j);
    return NULL;
}

/* A new sound stops the one playing; SND_LOOP repeats until the next call, so it never waits. */
int PlaySound(const char *pszSound, intptr_t hmod, unsigned fdwSound)
{
    stop_sound();
    if (!pszSound || (fdwSound & SND_PURGE)) return 1;
    struct sound_job *j = malloc(sizeof *j + strlen(pszSound) + 1);
    strcpy(j->path, pszSound);
    to_slashes(j->path);
    if (access(j->path, R_OK) != 0) { free(j); return 0; }
    pthread_mutex_lock(&snd_mu);
    j->gen = snd_gen;
    pthread_mutex_unlock(&snd_mu);
    j->loop = (fdwSound & SND_LOOP) != 0;
    if (!(fdwSound & (SND_ASYNC | SND_LOOP))) {
        int ok = play_once(j->path, j->gen);
        free(j);
        return ok;
    }
    pthread_t t;
    if (pthread_create(&t, NULL, sound_thread, j) != 0) { free(j); return 0; }
    pthread_detach(t);
    return 1;
}
