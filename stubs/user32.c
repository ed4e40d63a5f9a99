/* Stand-in for the Windows DLL user32 under Mono, which loads libuser32.so from the program's
 * folder in its place. Only the functions that run on Linux are here. A hotkey is a grab of its
 * key on the X root window, over a display connection of its own; a thread posts each press to
 * the window as WM_HOTKEY in the ClientMessage form that Mono's X11 driver turns into a window
 * message. Nothing is powered off. */
#include <stdio.h>
#include <unistd.h>
#include <pthread.h>
#include <X11/Xlib.h>
#include <X11/keysym.h>

extern int GdipDisposeImage(void *image);

#define WM_HOTKEY 0x312
#define MAX_HOTKEYS 16

struct hotkey { Window hWnd; int id; unsigned int fsModifiers, vk, mask; KeyCode code; };
static struct hotkey hotkeys[MAX_HOTKEYS];
static int hotkey_count;
static pthread_mutex_t hotkeys_lock = PTHREAD_MUTEX_INITIALIZER;
static Display *display;
static Atom post_message;
static XErrorHandler previous_handler;
static int grab_failed;

/* A press counts whatever the Caps Lock and Num Lock (Mod2) states are, so each grab is made
 * for all four of them. */
static const unsigned int lock_masks[] = { 0, LockMask, Mod2Mask, LockMask | Mod2Mask };

static KeySym keysym_of(unsigned int vk)
{
    static const struct { unsigned int vk; KeySym sym; } named[] = {
        { 0x08, XK_BackSpace }, { 0x09, XK_Tab }, { 0x0D, XK_Return }, { 0x13, XK_Pause },
        { 0x1B, XK_Escape }, { 0x20, XK_space }, { 0x21, XK_Prior }, { 0x22, XK_Next },
        { 0x23, XK_End }, { 0x24, XK_Home }, { 0x25, XK_Left }, { 0x26, XK_Up },
        { 0x27, XK_Right }, { 0x28, XK_Down }, { 0x2D, XK_Insert }, { 0x2E, XK_Delete },
    };
    if (vk >= 'A' && vk <= 'Z') return XK_a + (vk - 'A');
    if (vk >= '0' && vk <= '9') return XK_0 + (vk - '0');
    if (vk >= 0x60 && vk <= 0x69) return XK_KP_0 + (vk - 0x60);
    if (vk >= 0x70 && vk <= 0x87) return XK_F1 + (vk - 0x70);
    for (size_t i = 0; i < sizeof named / sizeof named[0]; i++)
        if (named[i].vk == vk) return named[i].sym;
    return NoSymbol;
}

/* MOD_ALT 1, MOD_CONTROL 2, MOD_SHIFT 4, MOD_WIN 8. */
static unsigned int mask_of(unsigned int fsModifiers)
{
    return (fsModifiers & 1 ? Mod1Mask : 0) | (fsModifiers & 2 ? ControlMask : 0)
         | (fsModifiers & 4 ? ShiftMask : 0) | (fsModifiers & 8 ? Mod4Mask : 0);
}

/* Errors of this connection are taken here (a grab that another client holds, a window that is
 * gone); those of Mono's own connection go on to its handler. */
static int on_error(Display *d, XErrorEvent *e)
{
    if (d != display) return previous_handler ? previous_handler(d, e) : 0;
    grab_failed = 1;
    return 0;
}

static void *listen_for_hotkeys(void *unused)
{
    XEvent ev;
    for (;;) {
        XNextEvent(display, &ev);
        if (ev.type != KeyPress) continue;
        pthread_mutex_lock(&hotkeys_lock);
        for (int i = 0; i < hotkey_count; i++) {
            struct hotkey *k = &hotkeys[i];
            if (k->code != ev.xkey.keycode
                || k->mask != (ev.xkey.state & (ShiftMask | ControlMask | Mod1Mask | Mod4Mask)))
                continue;
            XEvent m = { 0 };
            m.xclient.type = ClientMessage;
            m.xclient.window = k->hWnd;
            m.xclient.message_type = post_message;
            m.xclient.format = 32;
            m.xclient.data.l[0] = (long)k->hWnd;
            m.xclient.data.l[1] = WM_HOTKEY;
            m.xclient.data.l[2] = k->id;
            m.xclient.data.l[3] = (long)(k->fsModifiers | k->vk << 16);
            XSendEvent(display, k->hWnd, False, NoEventMask, &m);
        }
        pthread_mutex_unlock(&hotkeys_lock);
        XFlush(display);
    }
    return NULL;
}

/* The first call opens the connection and starts the thread; without a display there is none. */
static int open_display(void)
{
    pthread_t thread;
    if (display) return 1;
    XInitThreads();
    if (!(display = XOpenDisplay(NULL))) return 0;
    post_message = XInternAtom(display, "_SWF_PostMessageAtom", False);
    previous_handler = XSetErrorHandler(on_error);
    pthread_create(&thread, NULL, listen_for_hotkeys, NULL);
    return 1;
}

static void grab(struct hotkey *k, int on)
{
    Window root = DefaultRootWindow(display);
    for (int i = 0; i < 4; i++) {
        if (on) XGrabKey(display, k->code, k->mask | lock_masks[i], root, False, GrabModeAsync, GrabModeAsync);
        else XUngrabKey(display, k->code, k->mask | lock_masks[i], root);
    }
}

/* Answers 0, as Windows does for a hotkey that is taken, when the key has no keycode here or
 * another client holds its grab. */
int RegisterHotKey(void *hWnd, int id, unsigned int fsModifiers, unsigned int vk)
{
    KeySym sym = keysym_of(vk);
    if (sym == NoSymbol || !open_display()) return 0;
    struct hotkey k = { (Window)hWnd, id, fsModifiers, vk, mask_of(fsModifiers), XKeysymToKeycode(display, sym) };
    if (!k.code || hotkey_count == MAX_HOTKEYS) return 0;
    grab_failed = 0;
    grab(&k, 1);
    XSync(display, False);
    if (grab_failed) {
        grab(&k, 0);
        XSync(display, False);
        return 0;
    }
    pthread_mutex_lock(&hotkeys_lock);
    hotkeys[hotkey_count++] = k;
    pthread_mutex_unlock(&hotkeys_lock);
    return 1;
}

int UnregisterHotKey(void *hWnd, int id)
{
    int found = 0;
    pthread_mutex_lock(&hotkeys_lock);
    for (int i = 0; i < hotkey_count; i++) {
        if (hotkeys[i].hWnd != (Window)hWnd || hotkeys[i].id != id) continue;
        grab(&hotkeys[i], 0);
        hotkeys[i--] = hotkeys[--hotkey_count];
        found = 1;
    }
    pthread_mutex_unlock(&hotkeys_lock);
    if (found) XSync(display, False);
    return found;
}

/* No window of another program can be in front here. */
void *GetForegroundWindow(void)
{
    return NULL;
}

unsigned int GetWindowThreadProcessId(void *hWnd, unsigned int *lpdwProcessId)
{
    if (lpdwProcessId)
        *lpdwProcessId = (unsigned int)getpid();
    return 0;
}

/* An HICON here is the libgdiplus bitmap that the shell32 stand-in hands out. */
int DestroyIcon(void *hIcon)
{
    return GdipDisposeImage(hIcon) == 0;
}

int ExitWindowsEx(unsigned int uFlags, unsigned int dwReason)
{
    fprintf(stderr, "user32 stand-in: ExitWindowsEx flags=%u reason=%u (nothing is powered off)\n", uFlags, dwReason);
    return 1;
}
