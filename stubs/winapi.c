/*
 * Stand-in for the Windows DLL functions that 画面連続撮影機 declares, for Mono on Linux.
 * Not Windows code: a small native library (libwinapi.so) that App.config's <dllmap>
 * entries put in place of kernel32.dll, user32(.dll) and winmm.dll.
 *   GetPrivateProfileString / WritePrivateProfileString  - INI files, through glib's GKeyFile
 *   IsWindowVisible  - the X window is mapped and viewable (Xlib)
 *   GetAsyncKeyState - the Ctrl keys, from the X server's keyboard state
 *   timeGetTime      - a monotonic millisecond clock (unsigned, wraps)
 */
#include <glib.h>
#include <string.h>
#include <time.h>
#include <X11/Xlib.h>
#include <X11/keysym.h>

/*
 * VB passes "ByVal ... As String" arguments of a Declare by reference, and Mono copies each
 * buffer back after the call, decoding as many UTF-8 bytes as the string had characters.
 * A Japanese value (3 bytes a character) would then end in a partial byte sequence and throw.
 * The caller's copy of an input string is thrown away anyway (PutIni/GetIni take them ByVal),
 * so once the value has been used, each non-ASCII byte of the input buffer is made '?'.
 */
static void keep_copy_back_whole(char *s)
{
    for (; s && *s; s++)
        if ((unsigned char)*s >= 0x80) *s = '?';
}

static GKeyFile *load_ini(const char *file)
{
    GKeyFile *kf = g_key_file_new();
    g_key_file_load_from_file(kf, file, G_KEY_FILE_KEEP_COMMENTS, NULL);
    return kf;
}

int GetPrivateProfileString(char *app, char *key, char *def, char *buf, int size, char *file)
{
    GKeyFile *kf = load_ini(file);
    gchar *value = g_key_file_get_value(kf, app, key, NULL);
    const char *src = value ? value : (def ? def : "");
    int n = 0;
    if (size > 0) {
        n = (int)strlen(src);
        if (n > size - 1) {
            n = size - 1;
            while (n > 0 && ((unsigned char)src[n] & 0xC0) == 0x80) n--; /* whole characters only */
        }
        memcpy(buf, src, n);
        buf[n] = '\0';
    }
    g_free(value);
    g_key_file_free(kf);
    keep_copy_back_whole(app);
    keep_copy_back_whole(key);
    keep_copy_back_whole(def);
    keep_copy_back_whole(file);
    return n;
}

int WritePrivateProfileString(char *app, char *key, char *value, char *file)
{
    GKeyFile *kf = load_ini(file);
    if (value)
        g_key_file_set_value(kf, app, key, value);
    else
        g_key_file_remove_key(kf, app, key, NULL);
    gboolean ok = g_key_file_save_to_file(kf, file, NULL);
    g_key_file_free(kf);
    keep_copy_back_whole(app);
    keep_copy_back_whole(key);
    keep_copy_back_whole(value);
    keep_copy_back_whole(file);
    return ok;
}

static Display *display(void)
{
    static Display *dpy;
    if (!dpy) dpy = XOpenDisplay(NULL);
    return dpy;
}

static int x_error_seen;
static int (*other_handler)(Display *, XErrorEvent *);

static int note_x_error(Display *dpy, XErrorEvent *ev)
{
    if (dpy != display()) return other_handler ? other_handler(dpy, ev) : 0;
    x_error_seen = 1;
    return 0;
}

int IsWindowVisible(int hwnd)
{
    Display *dpy = display();
    XWindowAttributes attr;
    if (!dpy) return 0;
    x_error_seen = 0;
    other_handler = XSetErrorHandler(note_x_error);
    Status ok = XGetWindowAttributes(dpy, (Window)(unsigned int)hwnd, &attr);
    XSync(dpy, False);
    XSetErrorHandler(other_handler);
    return ok && !x_error_seen && attr.map_state == IsViewable;
}

static int key_down(const char *keymap, Display *dpy, KeySym sym)
{
    KeyCode code = XKeysymToKeycode(dpy, sym);
    return code && (keymap[code / 8] & (1 << (code % 8)));
}

short GetAsyncKeyState(int vkey)
{
    Display *dpy = display();
    char keymap[32];
    int down = 0;
    if (!dpy) return 0;
    XQueryKeymap(dpy, keymap);
    if (vkey == 0x11 || vkey == 0xA2) down |= key_down(keymap, dpy, XK_Control_L); /* VK_CONTROL, VK_LCONTROL */
    if (vkey == 0x11 || vkey == 0xA3) down |= key_down(keymap, dpy, XK_Control_R); /* VK_CONTROL, VK_RCONTROL */
    return down ? (short)0x8000 : 0;
}

unsigned int timeGetTime(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return (unsigned int)(ts.tv_sec * 1000ULL + ts.tv_nsec / 1000000);
}
