/*
 * Stand-in for the Windows DLLs user32, kernel32 and shell32 on X (Linux, Mono).
 * Only the entry points that the program's Declare lines call are here; PanicHoger.exe.config
 * maps every spelling of those DLL names to this library. A window handle is an X window id, on
 * a connection of its own to $DISPLAY. There is no taskbar, start menu or lock screen here.
 */
#define _XOPEN_SOURCE 700
#define _DEFAULT_SOURCE
#include <X11/Xlib.h>
#include <X11/Xatom.h>
#include <X11/Xutil.h>
#include <X11/extensions/XRes.h>
#include <ctype.h>
#include <ftw.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <unistd.h>

typedef int (*EnumProc)(intptr_t hwnd, int lparam);

static Display *dpy;
static XErrorHandler saved_handler;

static int ignore_error(Display *d, XErrorEvent *e) { (void)d; (void)e; return 0; }

/* Opens the connection once; a stale handle's X error is ignored while a call runs. */
static Display *begin(void)
{
    if (!dpy) dpy = XOpenDisplay(NULL);
    if (dpy) saved_handler = XSetErrorHandler(ignore_error);
    return dpy;
}

static void end(void)
{
    XSync(dpy, False);
    XSetErrorHandler(saved_handler);
}

static Atom atom(const char *name) { return XInternAtom(dpy, name, False); }

/* The window's ancestor that is a child of the root: the one that carries the title. */
static Window toplevel(Window w)
{
    Window root, parent, *kids;
    unsigned int n;
    while (w && XQueryTree(dpy, w, &root, &parent, &kids, &n)) {
        if (kids) XFree(kids);
        if (parent == root) return w;
        w = parent;
    }
    return 0;
}

static long wm_state(Window w)
{
    Atom type;
    int format;
    unsigned long n, left;
    unsigned char *data = NULL;
    long state = 0;
    Atom a = atom("WM_STATE");
    if (XGetWindowProperty(dpy, w, a, 0, 2, False, a, &type, &format, &n, &left, &data) == Success && data) {
        if (n > 0) state = ((long *)data)[0];
        XFree(data);
    }
    return state;
}

static void set_wm_state(Window w, long state)
{
    long data[2] = { state, None };
    Atom a = atom("WM_STATE");
    XChangeProperty(dpy, w, a, a, 32, PropModeReplace, (unsigned char *)data, 2);
}

/* ---------- kernel32: INI files ---------- */

typedef struct { char **line; int n; } Lines;

static void unix_path(char *dst, const char *src, size_t size)
{
    snprintf(dst, size, "%s", src);
    for (char *p = dst; *p; p++) if (*p == '\\') *p = '/';
}

static void read_lines(const char *file, Lines *l)
{
    char path[4096], buf[4096];
    unix_path(path, file, sizeof path);
    l->line = NULL;
    l->n = 0;
    FILE *f = fopen(path, "r");
    if (!f) return;
    while (fgets(buf, sizeof buf, f)) {
        buf[strcspn(buf, "\r\n")] = 0;
        l->line = realloc(l->line, sizeof(char *) * (l->n + 1));
        l->line[l->n++] = strdup(buf);
    }
    fclose(f);
}

static void free_lines(Lines *l)
{
    for (int i = 0; i < l->n; i++) free(l->line[i]);
    free(l->line);
}

static char *trim(char *s)
{
    while (isspace((unsigned char)*s)) s++;
    char *e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = 0;
    return s;
}

/* Index of the section's header line, or -1. */
static int find_section(Lines *l, const char *app)
{
    for (int i = 0; i < l->n; i++) {
        char tmp[4096];
        snprintf(tmp, sizeof tmp, "%s", l->line[i]);
        char *s = trim(tmp), *close = strchr(s, ']');
        if (*s == '[' && close) {
            *close = 0;
            if (!strcasecmp(trim(s + 1), app)) return i;
        }
    }
    return -1;
}

static int section_end(Lines *l, int sec)
{
    int i = sec + 1;
    while (i < l->n && l->line[i][strspn(l->line[i], " \t")] != '[') i++;
    return i;
}

/* Index of the key's line within the section, or -1; *value points into a copy in buf. */
static int find_key(Lines *l, int sec, const char *key, char *buf, size_t size, char **value)
{
    int stop = section_end(l, sec);
    for (int i = sec + 1; i < stop; i++) {
        snprintf(buf, size, "%s", l->line[i]);
        char *eq = strchr(buf, '=');
        if (!eq) continue;
        *eq = 0;
        if (!strcasecmp(trim(buf), key)) {
            if (value) *value = trim(eq + 1);
            return i;
        }
    }
    return -1;
}

static int lookup(const char *app, const char *key, const char *file, char *buf, size_t size, char **value)
{
    Lines l;
    int found = 0, sec;
    if (!app || !key || !file) return 0;
    read_lines(file, &l);
    if ((sec = find_section(&l, app)) >= 0) found = find_key(&l, sec, key, buf, size, value) >= 0;
    free_lines(&l);
    return found;
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def, char *ret, int size, const char *file)
{
    char buf[4096], *value = NULL;
    if (size <= 0) return 0;
    if (!lookup(app, key, file, buf, sizeof buf, &value)) value = (char *)(def ? def : "");
    snprintf(ret, size, "%s", value);
    return (int)strlen(ret);
}

int GetPrivateProfileIntA(const char *app, const char *key, int def, const char *file)
{
    char buf[4096], *value = NULL;
    if (!lookup(app, key, file, buf, sizeof buf, &value)) return def;
    return atoi(value);
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *value, const char *file)
{
    Lines l;
    char path[4096], buf[4096];
    int sec, at;
    if (!app || !file) return 0;
    read_lines(file, &l);
    sec = find_section(&l, app);
    if (!key) {                                   /* a Nothing key deletes the section */
        if (sec >= 0) {
            int stop = section_end(&l, sec);
            for (int i = sec; i < stop; i++) free(l.line[i]);
            memmove(l.line + sec, l.line + stop, sizeof(char *) * (l.n - stop));
            l.n -= stop - sec;
        }
    } else {
        at = sec >= 0 ? find_key(&l, sec, key, buf, sizeof buf, NULL) : -1;
        if (!value) {                             /* a Nothing value deletes the key */
            if (at >= 0) {
                free(l.line[at]);
                memmove(l.line + at, l.line + at + 1, sizeof(char *) * (l.n - at - 1));
                l.n--;
            }
        } else {
            snprintf(buf, sizeof buf, "%s=%s", key, value);
            if (at >= 0) {
                free(l.line[at]);
                l.line[at] = strdup(buf);
            } else {
                if (sec < 0) {
                    char head[4096];
                    snprintf(head, sizeof head, "[%s]", app);
                    l.line = realloc(l.line, sizeof(char *) * (l.n + 1));
                    l.line[l.n++] = strdup(head);
                    sec = l.n - 1;
                }
                at = section_end(&l, sec);
                l.line = realloc(l.line, sizeof(char *) * (l.n + 1));
                memmove(l.line + at + 1, l.line + at, sizeof(char *) * (l.n - at));
                l.line[at] = strdup(buf);
                l.n++;
            }
        }
    }
    unix_path(path, file, sizeof path);
    FILE *f = fopen(path, "w");
    if (f) {
        for (int i = 0; i < l.n; i++) fprintf(f, "%s\n", l.line[i]);
        fclose(f);
    }
    free_lines(&l);
    return f != NULL;
}

/* ---------- user32: windows ---------- */

int EnumWindows(EnumProc proc, int lparam)
{
    Window root, parent, *kids = NULL;
    unsigned int n = 0;
    if (!begin()) return 0;
    XQueryTree(dpy, DefaultRootWindow(dpy), &root, &parent, &kids, &n);
    end();
    Window wins[n ? n : 1];
    if (kids) {
        memcpy(wins, kids, sizeof(Window) * n);
        XFree(kids);
    }
    /* XQueryTree lists bottom to top; Windows enumerates from the top. */
    for (int i = (int)n - 1; i >= 0; i--)
        if (!proc((intptr_t)wins[i], lparam)) break;
    return 1;
}

int GetWindowText(intptr_t hwnd, char *text, int max)
{
    Atom type;
    int format;
    unsigned long n, left;
    unsigned char *data = NULL;
    char *name = NULL;
    if (max <= 0 || !begin()) return 0;
    text[0] = 0;
    if (XGetWindowProperty(dpy, hwnd, atom("_NET_WM_NAME"), 0, 1024, False, atom("UTF8_STRING"),
                           &type, &format, &n, &left, &data) == Success && data && n > 0)
        snprintf(text, max, "%s", (char *)data);
    else if (XFetchName(dpy, hwnd, &name) && name)
        snprintf(text, max, "%s", name);
    if (data) XFree(data);
    if (name) XFree(name);
    end();
    return (int)strlen(text);
}

int IsWindowVisible(intptr_t hwnd)
{
    XWindowAttributes a;
    int visible = 0;
    if (!begin()) return 0;
    if (XGetWindowAttributes(dpy, hwnd, &a))
        visible = a.map_state == IsViewable || wm_state(hwnd) == IconicState;
    end();
    return visible;
}

int IsIconic(int hwnd)
{
    int iconic;
    if (!begin()) return 0;
    iconic = wm_state(toplevel(hwnd)) == IconicState;
    end();
    return iconic;
}

int GetWindow(int hwnd, int cmd)
{
    Window owner = 0;
    if (cmd != 4 || !begin()) return 0;           /* GW_OWNER only */
    if (!XGetTransientForHint(dpy, hwnd, &owner)) owner = 0;
    end();
    return (int)owner;
}

int GetWindowThreadProcessId(intptr_t hwnd, int *pid)
{
    Atom type;
    int format, id = 0;
    unsigned long n, left;
    unsigned char *data = NULL;
    if (!begin()) return 0;
    if (XGetWindowProperty(dpy, hwnd, atom("_NET_WM_PID"), 0, 1, False, XA_CARDINAL,
                           &type, &format, &n, &left, &data) == Success && data && n > 0)
        id = (int)*(long *)data;
    if (data) XFree(data);
    if (!id) {                                    /* no _NET_WM_PID: ask the server */
        XResClientIdSpec spec = { (XID)hwnd, XRES_CLIENT_ID_PID_MASK };
        XResClientIdValue *ids = NULL;
        long count = 0;
        if (XResQueryClientIds(dpy, 1, &spec, &count, &ids) == Success) {
            for (long i = 0; i < count && !id; i++) {
                pid_t p = XResGetClientPid(&ids[i]);
                if (p > 0) id = p;
            }
            XResClientIdsDestroy(count, ids);
        }
    }
    end();
    if (pid) *pid = id;
    return id;
}

int ShowWindow(intptr_t hwnd, int cmd)
{
    Window w;
    if (!hwnd || !begin()) return 0;
    if ((w = toplevel(hwnd))) {
        switch (cmd) {
        case 0: XUnmapWindow(dpy, w); break;                                  /* SW_HIDE */
        case 6: set_wm_state(w, IconicState); XUnmapWindow(dpy, w); break;    /* SW_MINIMIZE */
        case 1: case 9: set_wm_state(w, NormalState); XMapRaised(dpy, w); break; /* SW_SHOWNORMAL, SW_RESTORE */
        }
    }
    end();
    return w != 0;
}

static int supports_delete(Window w)
{
    Atom *protocols;
    int n, found = 0;
    if (XGetWMProtocols(dpy, w, &protocols, &n)) {
        for (int i = 0; i < n; i++) if (protocols[i] == atom("WM_DELETE_WINDOW")) found = 1;
        XFree(protocols);
    }
    return found;
}

int PostMessageW(int hwnd, int msg, int wparam, int lparam)
{
    (void)wparam; (void)lparam;
    if (!begin()) return 0;
    if (msg == 16 && supports_delete(hwnd)) {    /* WM_CLOSE: the close request it answers */
        XEvent e = { 0 };
        e.xclient.type = ClientMessage;
        e.xclient.window = hwnd;
        e.xclient.message_type = atom("WM_PROTOCOLS");
        e.xclient.format = 32;
        e.xclient.data.l[0] = atom("WM_DELETE_WINDOW");
        e.xclient.data.l[1] = CurrentTime;
        XSendEvent(dpy, hwnd, False, NoEventMask, &e);
    } else if (msg == 16 || msg == 18) {          /* else, and WM_QUIT: its client is ended */
        XKillClient(dpy, hwnd);
    }
    end();
    return 1;
}

static void raise_window(int hwnd, int focus)
{
    Window w;
    if (!begin()) return;
    if ((w = toplevel(hwnd))) {
        XRaiseWindow(dpy, w);
        if (focus) XSetInputFocus(dpy, hwnd, RevertToParent, CurrentTime);
    }
    end();
}

unsigned int SetWindowPos(int hwnd, int after, int x, int y, int cx, int cy, int flags)
{
    (void)x; (void)y; (void)cx; (void)cy; (void)flags;
    if (after == -1) raise_window(hwnd, 0);       /* HWND_TOPMOST; only the z-order changes */
    return 1;
}

int SetForegroundWindow(int hwnd)
{
    raise_window(hwnd, 1);
    return 1;
}

int WindowFromPoint(int x, int y)
{
    Window from, child, found = 0;
    int wx, wy;
    if (!begin()) return 0;
    from = DefaultRootWindow(dpy);
    while (XTranslateCoordinates(dpy, DefaultRootWindow(dpy), from, x, y, &wx, &wy, &child) && child) {
        XWindowAttributes a;
        if (!XGetWindowAttributes(dpy, child, &a) || a.map_state != IsViewable) break;
        found = from = child;
    }
    end();
    return (int)found;
}

void ReleaseCapture(void)
{
    /* The pointer grab is the program's own connection's; SendMessageW's move loop reads the
       pointer directly, so there is nothing to release here. */
}

/* WM_NCLBUTTONDOWN with HTCAPTION: the top-level window follows the pointer while the left
   button is held, as Windows' move loop does. Other messages (WM_SYSCOMMAND SC_TASKLIST: no
   start menu here) do nothing. */
int SendMessageW(int hwnd, int msg, int wparam, int lparam)
{
    Window w, root, child;
    int rx, ry, wx, wy, x0, y0;
    unsigned int mask;
    XWindowAttributes a;
    (void)lparam;
    if (msg != 0xA1 || wparam != 2 || !begin()) return 0;
    w = toplevel(hwnd);
    if (w && XGetWindowAttributes(dpy, w, &a) &&
        XQueryPointer(dpy, DefaultRootWindow(dpy), &root, &child, &x0, &y0, &wx, &wy, &mask)) {
        rx = x0;
        ry = y0;
        while (mask & Button1Mask) {
            XMoveWindow(dpy, w, a.x + rx - x0, a.y + ry - y0);
            XFlush(dpy);
            usleep(10000);
            if (!XQueryPointer(dpy, DefaultRootWindow(dpy), &root, &child, &rx, &ry, &wx, &wy, &mask)) break;
        }
    }
    end();
    return 0;
}

static Window find_child(Window parent, Window after, const char *cls, const char *title)
{
    Window root, par, *kids = NULL, found = 0;
    unsigned int n = 0, i = 0;
    if (!XQueryTree(dpy, parent ? parent : DefaultRootWindow(dpy), &root, &par, &kids, &n)) return 0;
    if (after) while (i < n && kids[i++] != after) ;
    for (; i < n && !found; i++) {
        XClassHint hint = { 0 };
        char *name = NULL;
        int match = 1;
        if (cls) match = XGetClassHint(dpy, kids[i], &hint) && hint.res_class && !strcmp(hint.res_class, cls);
        if (match && title) match = XFetchName(dpy, kids[i], &name) && name && !strcmp(name, title);
        if (match) found = kids[i];
        if (hint.res_name) XFree(hint.res_name);
        if (hint.res_class) XFree(hint.res_class);
        if (name) XFree(name);
    }
    if (kids) XFree(kids);
    return found;
}

intptr_t FindWindowEx(intptr_t parent, intptr_t after, const char *cls, const char *title)
{
    Window found;
    if (!begin()) return 0;
    found = find_child(parent, after, cls, title);
    end();
    return (intptr_t)found;
}

intptr_t FindWindow(const char *cls, const char *title)
{
    return FindWindowEx(0, 0, cls, title);
}

int LockWorkStation(void)
{
    return 0;                                     /* no lock screen here */
}

/* ---------- shell32 ---------- */

static void data_home(char *dst, size_t size, const char *rest)
{
    const char *xdg = getenv("XDG_DATA_HOME");
    if (xdg && *xdg) snprintf(dst, size, "%s/%s", xdg, rest);
    else snprintf(dst, size, "%s/.local/share/%s", getenv("HOME") ? getenv("HOME") : "", rest);
}

static int remove_entry(const char *path, const struct stat *st, int flag, struct FTW *ftw)
{
    (void)st; (void)flag;
    if (ftw->level > 0) remove(path);             /* the folder itself stays */
    return 0;
}

/* Empties the desktop's trash (the freedesktop Trash folder: files and info). */
int SHEmptyRecycleBinA(int hwnd, const char *root, int flags)
{
    char path[4096];
    (void)hwnd; (void)root; (void)flags;
    data_home(path, sizeof path, "Trash/files");
    nftw(path, remove_entry, 16, FTW_DEPTH | FTW_PHYS);
    data_home(path, sizeof path, "Trash/info");
    nftw(path, remove_entry, 16, FTW_DEPTH | FTW_PHYS);
    return 0;
}

/* SHARD_PATH with no path clears the recent documents list. */
void SHAddToRecentDocs(int flags, intptr_t pv)
{
    char path[4096];
    if (pv) return;
    (void)flags;
    data_home(path, sizeof path, "recently-used.xbel");
    unlink(path);
}
