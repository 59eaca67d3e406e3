/*
 * Stands in for the Windows user32/shell32 functions that the program's
 * Declare statements call.  Mono loads this library in their place through
 * dllmap entries in App.config.  Built by the README's command:
 *
 *   gcc -shared -fPIC -o stubs/native/libwinstubs.so stubs/native/winstubs.c -lX11
 *
 * Types: VB Integer = int, Short = short, Boolean return = 4-byte BOOL,
 * IntPtr = pointer; strings from Declare without Unicode/Auto are ANSI char*.
 */
#include <stdio.h>
#include <X11/Xlib.h>
#include <X11/XF86keysym.h>

typedef struct { int x; int y; } POINT;

typedef struct {
    int cbSize;
    unsigned int fMask;
    void *hwnd;
    char *lpVerb;
    char *lpFile;
    char *lpParameters;
    char *lpDirectory;
    int nShow;
    void *hInstApp;
    void *lpIDList;
    char *lpClass;
    void *hkeyClass;
    unsigned int dwHotKey;
    void *hIconOrMonitor;
    void *hProcess;
} SHELLEXECUTEINFOA;

static Display *display;
static int display_tried;

/* The X display, opened once; NULL when there is none. */
static Display *get_display(void)
{
    if (!display_tried) {
        display_tried = 1;
        display = XOpenDisplay(NULL);
    }
    return display;
}

static const char *str(const char *s)
{
    return s ? s : "(null)";
}

/* The pointer position on the default screen's root window. */
int GetCursorPos(POINT *p)
{
    Display *d = get_display();
    Window root, child;
    int rx = 0, ry = 0, wx, wy;
    unsigned int mask;

    if (!p)
        return 0;
    p->x = 0;
    p->y = 0;
    if (!d)
        return 0;
    if (!XQueryPointer(d, DefaultRootWindow(d), &root, &child,
                       &rx, &ry, &wx, &wy, &mask))
        return 0;
    p->x = rx;
    p->y = ry;
    return 1;
}

/* 0x8000 while one of the media keys the program polls is down, else 0. */
short GetAsyncKeyState(int vKey)
{
    Display *d = get_display();
    KeySym sym;
    KeyCode code;
    char keys[32];

    switch (vKey) {
    case 0xB0: sym = XF86XK_AudioNext; break;  /* VK_MEDIA_NEXT_TRACK */
    case 0xB1: sym = XF86XK_AudioPrev; break;  /* VK_MEDIA_PREV_TRACK */
    case 0xB3: sym = XF86XK_AudioPlay; break;  /* VK_MEDIA_PLAY_PAUSE */
    default: return 0;
    }
    if (!d)
        return 0;
    code = XKeysymToKeycode(d, sym);
    if (code == 0)  /* the keymap has no key for it */
        return 0;
    XQueryKeymap(d, keys);
    return (keys[code / 8] & (1 << (code % 8))) ? (short)0x8000 : 0;
}

/* The icon picker: keeps the file and index, answers OK. */
int PickIconDlg(void *hwnd, char *file, int reserved, int *index)
{
    (void)hwnd;
    (void)reserved;
    printf("PickIconDlg: %s,%d\n", str(file), index ? *index : 0);
    fflush(stdout);
    return 1;
}

/* Extracts no icon. */
unsigned int ExtractIconExA(const char *file, int index, void **large,
                            void **small, unsigned int n)
{
    (void)file;
    (void)index;
    (void)n;
    if (large)
        *large = NULL;
    if (small)
        *small = NULL;
    return 0;
}

/* Frees an icon; ExtractIconExA gives none to free. */
int DestroyIcon(void *icon)
{
    (void)icon;
    return 1;
}

void SHChangeNotify(int eventId, unsigned int flags, void *item1, void *item2)
{
    (void)item1;
    (void)item2;
    printf("SHChangeNotify: event 0x%x flags 0x%x\n",
           (unsigned int)eventId, flags);
    fflush(stdout);
}

int ShellExecuteExA(SHELLEXECUTEINFOA *info)
{
    if (!info)
        return 0;
    printf("ShellExecuteEx: %s %s\n", str(info->lpVerb), str(info->lpFile));
    fflush(stdout);
    return 1;
}

int ShellExecuteEx(SHELLEXECUTEINFOA *info)
{
    return ShellExecuteExA(info);
}

/* No other program's window exists here. */
int IsWindow(void *hwnd)
{
    (void)hwnd;
    return 0;
}

/* There is no other window to deliver to. */
void *SendMessageA(void *hwnd, unsigned int msg, void *wParam, char *lParam)
{
    printf("SendMessage: hwnd %p msg 0x%x wParam %p lParam %s\n",
           hwnd, msg, wParam, str(lParam));
    fflush(stdout);
    return NULL;
}

void *SendMessage(void *hwnd, unsigned int msg, void *wParam, char *lParam)
{
    return SendMessageA(hwnd, msg, wParam, lParam);
}
