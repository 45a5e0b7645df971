/* Stand-in for Windows' user32 on Linux, not the real library: the five calls that
 * jobAnalyzer makes, backed by the X display. Key presses, button presses and pointer
 * motion are read with the X RECORD extension and handed to the low-level hooks; the
 * foreground window is the focused X window, or the one under the pointer when the focus
 * is PointerRoot, and its process id is its _NET_WM_PID, or, where Mono's forms set none,
 * the process of the X client that made the window (X-Resource extension).
 * Build: gcc -shared -fPIC -o stubs/libuser32.so stubs/user32.c -lX11 -lXtst -lXRes -lpthread */
#include <X11/Xlib.h>
#include <X11/Xatom.h>
#include <X11/Xproto.h>
#include <X11/extensions/record.h>
#include <X11/extensions/XRes.h>
#include <pthread.h>
#include <stdint.h>

typedef intptr_t (*HOOKPROC)(int nCode, uintptr_t wParam, intptr_t lParam);
typedef struct { uint32_t vkCode, scanCode, flags, time; uintptr_t dwExtraInfo; } KBDLLHOOKSTRUCT;
typedef struct { int32_t x, y; uint32_t mouseData, flags, time; uintptr_t dwExtraInfo; } MSLLHOOKSTRUCT;

enum { WH_KEYBOARD_LL = 13, WH_MOUSE_LL = 14, WM_KEYDOWN = 0x100, WM_MOUSEMOVE = 0x200,
       WM_LBUTTONDOWN = 0x201, WM_RBUTTONDOWN = 0x204, WM_MOUSEWHEEL = 0x20A };

static HOOKPROC volatile keyProc, mouseProc;
static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;
static pthread_t thread;
static int running;              /* a record thread exists */
static Display *control;         /* the record thread's control connection while it records */
static XRecordContext context;
static Display *display; /* for the window calls, on the caller's thread */

static void mouse(uintptr_t msg, int x, int y, int wheel, uint32_t time)
{
    HOOKPROC proc = mouseProc;
    MSLLHOOKSTRUCT m = { x, y, (uint32_t)wheel << 16, 0, time, 0 };
    if (proc) proc(0, msg, (intptr_t)&m);
}

static void onRecord(XPointer unused, XRecordInterceptData *data)
{
    if (data->category == XRecordFromServer) {
        xEvent *e = (xEvent *)data->data;
        int detail = e->u.u.detail, x = e->u.keyButtonPointer.rootX, y = e->u.keyButtonPointer.rootY;
        uint32_t time = e->u.keyButtonPointer.time;
        HOOKPROC proc = keyProc;
        switch (e->u.u.type & 0x7f) {
        case KeyPress:
            if (proc) {
                KBDLLHOOKSTRUCT k = { detail, detail, 0, time, 0 };
                proc(0, WM_KEYDOWN, (intptr_t)&k);
            }
            break;
        case ButtonPress:
            if (detail == 1) mouse(WM_LBUTTONDOWN, x, y, 0, time);
            else if (detail == 3) mouse(WM_RBUTTONDOWN, x, y, 0, time);
            else if (detail == 4 || detail == 5) mouse(WM_MOUSEWHEEL, x, y, detail == 4 ? 120 : -120, time);
            break;
        case MotionNotify:
            mouse(WM_MOUSEMOVE, x, y, 0, time);
            break;
        }
    }
    XRecordFreeData(data);
}

/* Records until the last hook is removed, which disables the context. */
static void *record(void *unused)
{
    Display *ctl = XOpenDisplay(NULL), *events = XOpenDisplay(NULL);
    XRecordClientSpec clients = XRecordAllClients;
    XRecordRange *range = XRecordAllocRange();
    XRecordContext ctx = 0;
    int go;
    if (ctl && events && range) {
        range->device_events.first = KeyPress;
        range->device_events.last = MotionNotify;
        ctx = XRecordCreateContext(ctl, 0, &clients, 1, &range, 1);
        XSync(ctl, False);
    }
    pthread_mutex_lock(&lock);
    go = ctx && (keyProc || mouseProc);
    if (go) control = ctl, context = ctx;
    pthread_mutex_unlock(&lock);
    if (go) XRecordEnableContext(events, ctx, onRecord, NULL);
    pthread_mutex_lock(&lock);
    control = NULL, context = 0;
    pthread_mutex_unlock(&lock);
    if (ctx) XRecordFreeContext(ctl, ctx);
    if (range) XFree(range);
    if (ctl) XCloseDisplay(ctl);
    if (events) XCloseDisplay(events);
    return NULL;
}

intptr_t SetWindowsHookExW(int idHook, HOOKPROC lpfn, void *hMod, uint32_t dwThreadId)
{
    if (idHook != WH_KEYBOARD_LL && idHook != WH_MOUSE_LL) return 0;
    pthread_mutex_lock(&lock);
    if (idHook == WH_KEYBOARD_LL) keyProc = lpfn;
    else mouseProc = lpfn;
    if (!running && pthread_create(&thread, NULL, record, NULL) == 0) running = 1;
    pthread_mutex_unlock(&lock);
    return idHook;
}

intptr_t SetWindowsHookEx(int idHook, HOOKPROC lpfn, void *hMod, uint32_t dwThreadId)
{
    return SetWindowsHookExW(idHook, lpfn, hMod, dwThreadId);
}

int UnhookWindowsHookEx(intptr_t hhk)
{
    int last;
    if (hhk != WH_KEYBOARD_LL && hhk != WH_MOUSE_LL) return 0;
    pthread_mutex_lock(&lock);
    if (hhk == WH_KEYBOARD_LL) keyProc = NULL;
    else mouseProc = NULL;
    last = running && !keyProc && !mouseProc;
    if (last && context) {
        XRecordDisableContext(control, context);
        XFlush(control);
    }
    if (last) running = 0;
    pthread_mutex_unlock(&lock);
    if (last) pthread_join(thread, NULL); /* a recording thread left behind keeps the process from ending */
    return 1;
}

intptr_t CallNextHookEx(intptr_t hhk, int nCode, uintptr_t wParam, intptr_t lParam)
{
    return 0; /* no other hooks in the chain */
}

static Display *windowDisplay(void)
{
    if (!display) display = XOpenDisplay(NULL);
    return display;
}

uintptr_t GetForegroundWindow(void)
{
    Display *d = windowDisplay();
    Window focus = None, root, child = None;
    int revert, rx, ry, wx, wy;
    unsigned int mask;
    if (!d) return 0;
    XGetInputFocus(d, &focus, &revert);
    if (focus == PointerRoot)
        XQueryPointer(d, DefaultRootWindow(d), &root, &child, &rx, &ry, &wx, &wy, &mask), focus = child;
    return focus == DefaultRootWindow(d) ? 0 : focus;
}

/* The window's own _NET_WM_PID, else the first found among its children. */
static int pidOf(Display *d, Window w)
{
    Atom type, pidAtom = XInternAtom(d, "_NET_WM_PID", False);
    int format, pid = 0;
    unsigned long count, after;
    unsigned char *value = NULL;
    Window root, parent, *children = NULL;
    unsigned int n, i;
    if (XGetWindowProperty(d, w, pidAtom, 0, 1, False, XA_CARDINAL, &type, &format, &count, &after, &value) == Success && value) {
        if (count == 1) pid = (int)*(unsigned long *)value;
        XFree(value);
    }
    if (!pid && XQueryTree(d, w, &root, &parent, &children, &n)) {
        for (i = 0; i < n && !pid; i++) pid = pidOf(d, children[i]);
        if (children) XFree(children);
    }
    return pid;
}

/* The process of the client that made the window. */
static int clientPid(Display *d, Window w)
{
    XResClientIdSpec spec = { w, XRES_CLIENT_ID_PID_MASK };
    XResClientIdValue *ids = NULL;
    long n = 0, i;
    int pid = 0;
    if (XResQueryClientIds(d, 1, &spec, &n, &ids) != Success) return 0;
    for (i = 0; i < n && !pid; i++)
        if (XResGetClientPid(&ids[i]) > 0) pid = XResGetClientPid(&ids[i]);
    XResClientIdsDestroy(n, ids);
    return pid;
}

uint32_t GetWindowThreadProcessId(uintptr_t hWnd, uint32_t *lpdwProcessId)
{
    Display *d = windowDisplay();
    int pid = d && hWnd ? pidOf(d, (Window)hWnd) : 0;
    if (!pid && d && hWnd) pid = clientPid(d, (Window)hWnd);
    if (lpdwProcessId) *lpdwProcessId = pid;
    return pid;
}
