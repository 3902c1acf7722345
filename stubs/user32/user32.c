/*
 * Stand-in for Windows' user32.dll, which Linux lacks. It implements the five functions that
 * NativeWindow declares (GetForegroundWindow, GetWindowRect, SetWindowPos,
 * GetWindowThreadProcessId and GetWindowText) against the X server's windows through libX11, so
 * a window handle here is an X window id; under Mono a form's Handle is one. Mono finds this
 * library as libuser32.so beside the program when NativeWindow calls "user32.dll".
 */
#include <X11/Xlib.h>
#include <X11/Xatom.h>
#include <X11/Xutil.h>
#include <X11/extensions/XRes.h>
#include <stdint.h>
#include <string.h>

typedef struct { int32_t left, top, right, bottom; } RECT;

static Display *shared_display;
static int request_failed;

static Display *display(void)
{
    if (!shared_display) shared_display = XOpenDisplay(NULL);
    return shared_display;
}

/* X reports a bad window id through the error handler, whose default ends the process. */
static int note_error(Display *d, XErrorEvent *e)
{
    (void)d; (void)e;
    request_failed = 1;
    return 0;
}

static XErrorHandler begin_requests(void)
{
    request_failed = 0;
    return XSetErrorHandler(note_error);
}

/* Waits for the server's answers, so errors are noted, then gives the handler back. */
static int end_requests(Display *d, XErrorHandler previous)
{
    XSync(d, False);
    XSetErrorHandler(previous);
    return !request_failed;
}

/* The window's ancestor that is a child of the root: the top-level window (or its frame). */
static Window top_level(Display *d, Window w)
{
    Window root, parent, *children;
    unsigned int count;
    while (XQueryTree(d, w, &root, &parent, &children, &count)) {
        if (children) XFree(children);
        if (parent == root || parent == None) break;
        w = parent;
    }
    return w;
}

/* Reads one property of w or, failing that, of its nearest ancestor that has it. */
static unsigned char *find_property(Display *d, Window w, Atom property, Atom type, unsigned long *count)
{
    Window root, parent, *children;
    unsigned int child_count;
    for (;;) {
        Atom actual_type;
        int format;
        unsigned long after;
        unsigned char *data = NULL;
        if (XGetWindowProperty(d, w, property, 0, 1024, False, type, &actual_type, &format, count, &after, &data) == Success
            && data != NULL && *count > 0)
            return data;
        if (data) XFree(data);
        if (!XQueryTree(d, w, &root, &parent, &children, &child_count)) return NULL;
        if (children) XFree(children);
        if (parent == root || parent == None) return NULL;
        w = parent;
    }
}

/* The window manager's active window when it names one, else the top-level window holding the
 * keyboard focus. With no window manager the focus usually stays PointerRoot, where keys go to
 * the window under the pointer, so that window is the foreground one. Mono wraps each form in an
 * outer window whose only child is the form's Handle, so that child is returned. 0 when there is
 * none. */
intptr_t GetForegroundWindow(void)
{
    Display *d = display();
    if (!d) return 0;
    Window found = None;
    unsigned long count;
    unsigned char *data = find_property(d, DefaultRootWindow(d), XInternAtom(d, "_NET_ACTIVE_WINDOW", False), XA_WINDOW, &count);
    if (data) {
        found = *(Window *)data;
        XFree(data);
    }
    if (found == None) {
        int revert;
        XGetInputFocus(d, &found, &revert);
        if (found == PointerRoot) {
            Window root, child = None;
            int root_x, root_y, x, y;
            unsigned int buttons;
            XQueryPointer(d, DefaultRootWindow(d), &root, &child, &root_x, &root_y, &x, &y, &buttons);
            found = child;
        }
        if (found == None) return 0;
        found = top_level(d, found);
    }
    Window root, parent, *children = NULL;
    unsigned int count_children = 0;
    if (XQueryTree(d, found, &root, &parent, &children, &count_children) && count_children == 1) found = children[0];
    if (children) XFree(children);
    return (intptr_t)found;
}

/* The window's edges in screen coordinates; returns 0 for an unknown window. */
int32_t GetWindowRect(int32_t window, RECT *rect)
{
    Display *d = display();
    if (!d) return 0;
    XErrorHandler previous = begin_requests();
    XWindowAttributes attributes;
    int x = 0, y = 0;
    Window child;
    int ok = XGetWindowAttributes(d, (Window)(uint32_t)window, &attributes)
        && XTranslateCoordinates(d, (Window)(uint32_t)window, attributes.root, 0, 0, &x, &y, &child);
    ok = end_requests(d, previous) && ok;
    if (!ok) return 0;
    rect->left = x;
    rect->top = y;
    rect->right = x + attributes.width;
    rect->bottom = y + attributes.height;
    return 1;
}

#define SWP_NOSIZE 0x1
#define SWP_NOMOVE 0x2
#define SWP_NOZORDER 0x4
#define HWND_BOTTOM 1

/* Moves and sizes the window's top-level window so that the window itself gets the rectangle
 * asked for (Mono sizes a bordered form's outer window to its client area, smaller than the form),
 * then raises it (HWND_TOP, HWND_TOPMOST and HWND_NOTOPMOST all put it above the others here) or
 * lowers it for HWND_BOTTOM. */
int32_t SetWindowPos(intptr_t window, intptr_t insert_after, int32_t x, int32_t y, int32_t width, int32_t height, uint32_t flags)
{
    Display *d = display();
    if (!d) return 0;
    XErrorHandler previous = begin_requests();
    Window w = top_level(d, (Window)window);
    XWindowAttributes own, outer;
    if (XGetWindowAttributes(d, (Window)window, &own) && XGetWindowAttributes(d, w, &outer)) {
        width -= own.width - outer.width;
        height -= own.height - outer.height;
    }
    if (!(flags & SWP_NOMOVE)) XMoveWindow(d, w, x, y);
    if (!(flags & SWP_NOSIZE) && width > 0 && height > 0) XResizeWindow(d, w, (unsigned)width, (unsigned)height);
    if (!(flags & SWP_NOZORDER)) {
        if (insert_after == HWND_BOTTOM) XLowerWindow(d, w); else XRaiseWindow(d, w);
    }
    return end_requests(d, previous);
}

/* The id of the process that owns the window: the _NET_WM_PID its toolkit may set, else what the
 * X server knows of the client that created it (the X-Resource extension). The process's main
 * thread has the same id on Linux, so that is what the function returns. 0 for no window. */
int32_t GetWindowThreadProcessId(intptr_t window, int32_t *process_id)
{
    Display *d = display();
    int32_t pid = 0;
    if (d) {
        XErrorHandler previous = begin_requests();
        XWindowAttributes attributes;
        int exists = XGetWindowAttributes(d, (Window)window, &attributes);
        unsigned long count;
        unsigned char *data = exists ? find_property(d, (Window)window, XInternAtom(d, "_NET_WM_PID", False), XA_CARDINAL, &count) : NULL;
        if (data) {
            pid = (int32_t)*(unsigned long *)data;
            XFree(data);
        } else if (exists) {
            XResClientIdSpec spec = { (XID)window, XRES_CLIENT_ID_PID_MASK };
            long id_count = 0;
            XResClientIdValue *ids = NULL;
            if (XResQueryClientIds(d, 1, &spec, &id_count, &ids) == Success) {
                for (long i = 0; i < id_count; i++)
                    if (XResGetClientIdType(&ids[i]) == XRES_CLIENT_ID_PID) pid = (int32_t)XResGetClientPid(&ids[i]);
                XResClientIdsDestroy(id_count, ids);
            }
        }
        end_requests(d, previous);
    }
    if (process_id) *process_id = pid;
    return pid;
}

/* Copies the window's title (its _NET_WM_NAME, else WM_NAME, looked up through its ancestors) as
 * UTF-8 into text, cut at a character boundary to at most capacity - 1 bytes and ended with a
 * zero; returns its length. */
int32_t GetWindowText(intptr_t window, char *text, int32_t capacity)
{
    Display *d = display();
    if (capacity <= 0) return 0;
    text[0] = '\0';
    if (!d) return 0;
    XErrorHandler previous = begin_requests();
    unsigned long count = 0;
    unsigned char *data = find_property(d, (Window)window, XInternAtom(d, "_NET_WM_NAME", False), XInternAtom(d, "UTF8_STRING", False), &count);
    if (!data) data = find_property(d, (Window)window, XA_WM_NAME, XA_STRING, &count);
    end_requests(d, previous);
    if (!data) return 0;
    size_t length = count < (unsigned long)(capacity - 1) ? count : (size_t)(capacity - 1);
    while (length > 0 && length < count && (data[length] & 0xC0) == 0x80) length--;
    memcpy(text, data, length);
    text[length] = '\0';
    XFree(data);
    return (int32_t)length;
}
