/*
 * Stand-in for user32.dll outside Windows: SendInput, GetForegroundWindow and
 * GetWindowThreadProcessId, done on the X display named by $DISPLAY.
 * Mono loads it for DllImport("user32.dll") as libuser32.dll.so beside the assembly.
 *   SendInput                 keyboard and mouse events through the XTest extension
 *   GetForegroundWindow       the window with the X input focus
 *   GetWindowThreadProcessId  the pid of the window's client, through the X-Resource extension
 * Calls come from several threads; one Display, opened on first use, is guarded by a mutex.
 */
#include <stdint.h>
#include <pthread.h>
#include <X11/Xlib.h>
#include <X11/keysym.h>
#include <X11/extensions/XTest.h>
#include <X11/extensions/XRes.h>

/* Windows' INPUT layout: the union follows dwType at pointer alignment. */
typedef struct {
    int32_t dx, dy;
    uint32_t mouseData, dwFlags, time;
    uintptr_t dwExtraInfo;
} MOUSEINPUT;

typedef struct {
    uint16_t wVk, wScan;
    uint32_t dwFlags, time;
    uintptr_t dwExtraInfo;
} KEYBDINPUT;

typedef struct {
    uint32_t type;
    union { MOUSEINPUT mi; KEYBDINPUT ki; } u;
} INPUT;

#define INPUT_MOUSE 0
#define INPUT_KEYBOARD 1
#define KEYEVENTF_KEYUP 0x2
#define MOUSEEVENTF_MOVE 0x1
#define MOUSEEVENTF_LEFTDOWN 0x2
#define MOUSEEVENTF_LEFTUP 0x4
#define MOUSEEVENTF_RIGHTDOWN 0x8
#define MOUSEEVENTF_RIGHTUP 0x10
#define MOUSEEVENTF_MIDDLEDOWN 0x20
#define MOUSEEVENTF_MIDDLEUP 0x40
#define MOUSEEVENTF_WHEEL 0x800
#define MOUSEEVENTF_HWHEEL 0x1000
#define WHEEL_DELTA 120

static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;
static Display *dpy;
/* Wheel amounts below one click are kept for the next event, as a Windows wheel would. */
static int wheel_rest, hwheel_rest;

static const struct { uint16_t vk; KeySym sym; } keymap[] = {
    {0x08, XK_BackSpace}, {0x09, XK_Tab}, {0x0D, XK_Return}, {0x10, XK_Shift_L},
    {0x11, XK_Control_L}, {0x12, XK_Alt_L}, {0x13, XK_Pause}, {0x14, XK_Caps_Lock},
    {0x1B, XK_Escape}, {0x20, XK_space}, {0x21, XK_Prior}, {0x22, XK_Next},
    {0x23, XK_End}, {0x24, XK_Home}, {0x25, XK_Left}, {0x26, XK_Up},
    {0x27, XK_Right}, {0x28, XK_Down}, {0x2D, XK_Insert}, {0x2E, XK_Delete},
    {0x5B, XK_Super_L}, {0x5C, XK_Super_R}, {0xA0, XK_Shift_L}, {0xA1, XK_Shift_R},
    {0xA2, XK_Control_L}, {0xA3, XK_Control_R}, {0xA4, XK_Alt_L}, {0xA5, XK_Alt_R},
};

/* Virtual-key code to keysym; NoSymbol for keys not mapped. */
static KeySym vk_to_keysym(uint16_t vk)
{
    size_t i;
    if (vk >= '0' && vk <= '9') return XK_0 + (vk - '0');
    if (vk >= 'A' && vk <= 'Z') return XK_a + (vk - 'A');
    if (vk >= 0x70 && vk <= 0x87) return XK_F1 + (vk - 0x70);
    for (i = 0; i < sizeof keymap / sizeof keymap[0]; i++)
        if (keymap[i].vk == vk) return keymap[i].sym;
    return NoSymbol;
}

/* Caller holds lock. */
static Display *display(void)
{
    if (!dpy) dpy = XOpenDisplay(NULL);
    return dpy;
}

static void click(unsigned int button)
{
    XTestFakeButtonEvent(dpy, button, True, CurrentTime);
    XTestFakeButtonEvent(dpy, button, False, CurrentTime);
}

/* Adds amount to *rest and clicks button up (or down for negative) once per WHEEL_DELTA. */
static void wheel(int *rest, int amount, unsigned int up, unsigned int down)
{
    *rest += amount;
    for (; *rest >= WHEEL_DELTA; *rest -= WHEEL_DELTA) click(up);
    for (; *rest <= -WHEEL_DELTA; *rest += WHEEL_DELTA) click(down);
}

static int send_mouse(const MOUSEINPUT *mi)
{
    uint32_t f = mi->dwFlags;
    if (f & MOUSEEVENTF_MOVE) XTestFakeRelativeMotionEvent(dpy, mi->dx, mi->dy, CurrentTime);
    if (f & MOUSEEVENTF_LEFTDOWN) XTestFakeButtonEvent(dpy, 1, True, CurrentTime);
    if (f & MOUSEEVENTF_LEFTUP) XTestFakeButtonEvent(dpy, 1, False, CurrentTime);
    if (f & MOUSEEVENTF_RIGHTDOWN) XTestFakeButtonEvent(dpy, 3, True, CurrentTime);
    if (f & MOUSEEVENTF_RIGHTUP) XTestFakeButtonEvent(dpy, 3, False, CurrentTime);
    if (f & MOUSEEVENTF_MIDDLEDOWN) XTestFakeButtonEvent(dpy, 2, True, CurrentTime);
    if (f & MOUSEEVENTF_MIDDLEUP) XTestFakeButtonEvent(dpy, 2, False, CurrentTime);
    /* Positive wheel data turns the wheel forward (X button 4), positive hwheel to the right (7). */
    if (f & MOUSEEVENTF_WHEEL) wheel(&wheel_rest, (int32_t)mi->mouseData, 4, 5);
    if (f & MOUSEEVENTF_HWHEEL) wheel(&hwheel_rest, (int32_t)mi->mouseData, 7, 6);
    return 1;
}

static int send_key(const KEYBDINPUT *ki)
{
    KeySym sym = vk_to_keysym(ki->wVk);
    KeyCode code = sym == NoSymbol ? 0 : XKeysymToKeycode(dpy, sym);
    if (!code) return 0;
    XTestFakeKeyEvent(dpy, code, !(ki->dwFlags & KEYEVENTF_KEYUP), CurrentTime);
    return 1;
}

/* cbSize is the stride between inputs. Returns the number of events sent. */
unsigned int SendInput(unsigned int cInputs, const void *pInputs, int cbSize)
{
    unsigned int i, sent = 0;
    pthread_mutex_lock(&lock);
    if (display()) {
        for (i = 0; i < cInputs; i++) {
            const INPUT *in = (const INPUT *)((const char *)pInputs + (size_t)i * cbSize);
            if (in->type == INPUT_MOUSE) sent += send_mouse(&in->u.mi);
            else if (in->type == INPUT_KEYBOARD) sent += send_key(&in->u.ki);
        }
        XFlush(dpy);
    }
    pthread_mutex_unlock(&lock);
    return sent;
}

/* The focus window, or the top-level window under the pointer when the focus is PointerRoot. */
void *GetForegroundWindow(void)
{
    Window focus = None, root, child = None;
    int revert, rx, ry, wx, wy;
    unsigned int mask;
    pthread_mutex_lock(&lock);
    if (display()) {
        XGetInputFocus(dpy, &focus, &revert);
        if (focus == PointerRoot) {
            XQueryPointer(dpy, DefaultRootWindow(dpy), &root, &child, &rx, &ry, &wx, &wy, &mask);
            focus = child;
        }
    }
    pthread_mutex_unlock(&lock);
    return (void *)(uintptr_t)focus;
}

/* Writes the pid of the client owning hwnd to *processId (0 when unknown) and returns it. */
unsigned int GetWindowThreadProcessId(void *hwnd, unsigned int *processId)
{
    XResClientIdSpec spec;
    XResClientIdValue *ids = NULL;
    long n = 0, i;
    unsigned int pid = 0;
    pthread_mutex_lock(&lock);
    if (hwnd && display()) {
        spec.client = (XID)(uintptr_t)hwnd;
        spec.mask = XRES_CLIENT_ID_PID_MASK;
        if (XResQueryClientIds(dpy, 1, &spec, &n, &ids) == Success) {
            for (i = 0; i < n; i++)
                if (XResGetClientPid(&ids[i]) > 0) pid = (unsigned int)XResGetClientPid(&ids[i]);
            XResClientIdsDestroy(n, ids);
        }
    }
    pthread_mutex_unlock(&lock);
    if (processId) *processId = pid;
    return pid;
}
