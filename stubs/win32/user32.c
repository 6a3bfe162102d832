/* Stand-in for the user32 window-message calls (RegisterWindowMessage, SendMessage, PostMessage, IsWindow)
 * that the CW programs (002 CWGetInterface, 007 ComPortCWw) and the CW stand-in programs in stubs/ make,
 * for running them under Mono on Linux. Not the Windows implementation.
 *
 * Shared state lives in the folder $WIN32STUB_DIR (default /tmp/win32stub-<uid>):
 *   messages        registered message names, one a line; line i (from 0) has the id 0xC000 + i,
 *                   so every process gets the same id for the same name (case-insensitive).
 *   peers/<pid>     a CW program that joined (Win32StubJoin) writes its main window handle here.
 * Windows are Mono's X11 windows: a message is delivered as the ClientMessage "_SWF_PostMessageAtom"
 * (data.l = {hwnd, msg, wParam, lParam}) that Mono's X11 driver hands to that control's WndProc.
 * Handles:
 *   0       Mono gives Process.MainWindowHandle = 0 for every process, so handle 0 stands for the CW
 *           programs that joined: IsWindow(0) is nonzero while one of them runs, a message to 0 goes
 *           to each of their windows.
 *   0xFFFF  HWND_BROADCAST: every form on the display (client window of each titled top-level window).
 *   other   that X window.
 * SendMessage does not wait for the receiver.
 * A peer file holds "<window handle> <process start time>"; files of processes that are gone are removed.
 * libX11 is loaded when first needed; without a display messages are dropped. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <stdint.h>
#include <signal.h>
#include <dirent.h>
#include <dlfcn.h>
#include <pthread.h>
#include <unistd.h>
#include <fcntl.h>
#include <sys/file.h>
#include <sys/stat.h>

#define HWND_BROADCAST 0xFFFF

/* the few Xlib types used (Xlib's stable ABI) */
typedef unsigned long XID;
typedef struct {
    int type; unsigned long serial; int send_event; void *display; XID window; XID message_type; int format;
    union { char b[20]; short s[10]; long l[5]; } data;
} XClientMessageEvent_;
typedef union { int type; XClientMessageEvent_ xclient; long pad[24]; } XEvent_;

static void *(*pXOpenDisplay)(const char *);
static XID (*pXDefaultRootWindow)(void *);
static int (*pXQueryTree)(void *, XID, XID *, XID *, XID **, unsigned int *);
static int (*pXFree)(void *);
static int (*pXSendEvent)(void *, XID, int, long, XEvent_ *);
static int (*pXFlush)(void *);
static int (*pXSync)(void *, int);
static XID (*pXInternAtom)(void *, const char *, int);
static int (*pXFetchName)(void *, XID, char **);
static void *(*pXSetErrorHandler)(int (*)(void *, void *));

static pthread_mutex_t xlock = PTHREAD_MUTEX_INITIALIZER;
static void *dpy;
static XID post_atom;
static int x_failed;

static int x_error(void *d, void *e) { (void)d; (void)e; x_failed = 1; return 0; }

static void *x_display(void)
{
    static int tried;
    void *lib;
    if (dpy || tried) return dpy;
    tried = 1;
    if (!getenv("DISPLAY") || !(lib = dlopen("libX11.so.6", RTLD_NOW | RTLD_LOCAL))) return NULL;
#define SYM(n) if (!(*(void **)&p##n = dlsym(lib, #n))) return NULL
    SYM(XOpenDisplay); SYM(XDefaultRootWindow); SYM(XQueryTree); SYM(XFree); SYM(XSendEvent);
    SYM(XFlush); SYM(XSync); SYM(XInternAtom); SYM(XFetchName); SYM(XSetErrorHandler);
#undef SYM
    if (!(dpy = pXOpenDisplay(NULL))) return NULL;
    post_atom = pXInternAtom(dpy, "_SWF_PostMessageAtom", 0);
    return dpy;
}

/* caller holds xlock */
static int x_post(XID win, unsigned msg, long wp, long lp)
{
    XEvent_ ev;
    if (!x_display() || !win) return 0;
    memset(&ev, 0, sizeof ev);
    ev.xclient.type = 33; /* ClientMessage */
    ev.xclient.window = win;
    ev.xclient.message_type = post_atom;
    ev.xclient.format = 32;
    ev.xclient.data.l[0] = (long)win;
    ev.xclient.data.l[1] = (long)msg;
    ev.xclient.data.l[2] = wp;
    ev.xclient.data.l[3] = lp;
    x_failed = 0;
    pXSendEvent(dpy, win, 0, 0, &ev);
    pXSync(dpy, 0);
    return !x_failed;
}

/* every titled window's children are the forms' client windows */
static int x_broadcast(XID w, unsigned msg, long wp, long lp, int depth)
{
    XID root, parent, *kids = NULL;
    unsigned int n = 0, i;
    int sent = 0;
    char *name = NULL;
    x_failed = 0;
    if (!pXQueryTree(dpy, w, &root, &parent, &kids, &n) || x_failed) return 0;
    for (i = 0; i < n; i++) {
        name = NULL;
        if (pXFetchName(dpy, kids[i], &name) && name && *name) {
            XID r, p, *cc = NULL;
            unsigned int m = 0, j;
            if (pXQueryTree(dpy, kids[i], &r, &p, &cc, &m))
                for (j = 0; j < m; j++) sent += x_post(cc[j], msg, wp, lp);
            if (cc) pXFree(cc);
        } else if (depth < 3) {
            sent += x_broadcast(kids[i], msg, wp, lp, depth + 1);
        }
        if (name) pXFree(name);
    }
    if (kids) pXFree(kids);
    return sent;
}

static void stub_dir(char *out, size_t n, const char *sub)
{
    const char *d = getenv("WIN32STUB_DIR");
    char base[3072];
    if (d && *d) snprintf(base, sizeof base, "%s", d);
    else snprintf(base, sizeof base, "/tmp/win32stub-%u", (unsigned)getuid());
    mkdir(base, 0777);
    if (sub) { snprintf(out, n, "%s/%s", base, sub); mkdir(out, 0777); }
    else snprintf(out, n, "%s", base);
}

/* the process's start time (field 22 of /proc/<pid>/stat), 0 when it is gone or a zombie;
 * with the pid it tells a peer from a later process that got the same pid */
static unsigned long long proc_start(int pid)
{
    char p[64], buf[1024], *e;
    unsigned long long t = 0;
    FILE *f;
    int i;
    if (pid <= 0 || kill(pid, 0) != 0) return 0;
    snprintf(p, sizeof p, "/proc/%d/stat", pid);
    if (!(f = fopen(p, "r"))) return 0;
    if (fgets(buf, sizeof buf, f) && (e = strrchr(buf, ')')) && e[1] && e[2] != 'Z') {
        e += 2; /* at the state field (3) */
        for (i = 3; i < 22 && e; i++) e = strchr(e + 1, ' ');
        if (e) t = strtoull(e + 1, NULL, 10);
    }
    fclose(f);
    return t;
}

/* calls fn for each live peer's window; drops the files of peers that are gone; returns live peers */
static int each_peer(int (*fn)(XID, unsigned, long, long), unsigned msg, long wp, long lp, int *sent)
{
    char dir[4096], path[4400], buf[128];
    DIR *dd;
    struct dirent *de;
    int live = 0;
    stub_dir(dir, sizeof dir, "peers");
    if (!(dd = opendir(dir))) return 0;
    while ((de = readdir(dd))) {
        int pid = atoi(de->d_name);
        unsigned long long hwnd = 0, started = 0;
        FILE *f;
        if (pid <= 0) continue;
        snprintf(path, sizeof path, "%s/%s", dir, de->d_name);
        if ((f = fopen(path, "r"))) {
            if (fgets(buf, sizeof buf, f)) sscanf(buf, "%llu %llu", &hwnd, &started);
            fclose(f);
        }
        if (!started || proc_start(pid) != started) { unlink(path); continue; }
        live++;
        if (fn && sent) *sent += fn((XID)hwnd, msg, wp, lp);
    }
    closedir(dd);
    return live;
}

/* X errors (a window that is gone) are caught only while this file talks to X; the program's own
 * handler (Mono's) is put back afterwards */
static void *old_handler;
static void x_begin(void) { pthread_mutex_lock(&xlock); if (x_display()) old_handler = pXSetErrorHandler(x_error); }
static void x_end(void) { if (dpy) pXSetErrorHandler((int (*)(void *, void *))old_handler); pthread_mutex_unlock(&xlock); }

static int deliver(intptr_t hwnd, unsigned msg, long wp, long lp)
{
    int sent = 0;
    x_begin();
    if (hwnd == 0) each_peer(x_post, msg, wp, lp, &sent);
    else if (hwnd == HWND_BROADCAST) { if (x_display()) sent = x_broadcast(pXDefaultRootWindow(dpy), msg, wp, lp, 0); }
    else sent = x_post((XID)hwnd, msg, wp, lp);
    x_end();
    return sent;
}

/* stand-in only: a CW stand-in program announces its main window (see the top of this file) */
int Win32StubJoin(intptr_t hwnd)
{
    char dir[4096], path[4200];
    FILE *f;
    stub_dir(dir, sizeof dir, "peers");
    snprintf(path, sizeof path, "%s/%d", dir, (int)getpid());
    if (!(f = fopen(path, "w"))) return 0;
    fprintf(f, "%lld %llu\n", (long long)hwnd, proc_start((int)getpid()));
    fclose(f);
    return 1;
}

/* the exported names below all call these static ones: another loaded library (Mono's libMonoSupportW)
 * exports SendMessageA too, and a call by exported name would reach it */
static unsigned int register_message(const char *name)
{
    char dir[4096], path[4200], line[1024];
    unsigned int id = 0, i = 0;
    FILE *f;
    int fd;
    if (!name || !*name) return 0;
    stub_dir(dir, sizeof dir, NULL);
    snprintf(path, sizeof path, "%s/messages", dir);
    if ((fd = open(path, O_RDWR | O_CREAT, 0666)) < 0) return 0;
    flock(fd, LOCK_EX);
    f = fdopen(fd, "r+");
    while (fgets(line, sizeof line, f)) {
        line[strcspn(line, "\r\n")] = 0;
        if (strcasecmp(line, name) == 0) { id = 0xC000 + i; break; }
        i++;
    }
    if (!id && i < 0x4000) {
        fseek(f, 0, SEEK_END);
        fprintf(f, "%s\n", name);
        id = 0xC000 + i;
    }
    fflush(f);
    flock(fd, LOCK_UN);
    fclose(f);
    return id;
}
unsigned int RegisterWindowMessageA(const char *name) { return register_message(name); }
unsigned int RegisterWindowMessage(const char *name) { return register_message(name); }

static int post_message(intptr_t hwnd, unsigned int msg, intptr_t wParam, intptr_t lParam)
{
    return deliver(hwnd, msg, (long)wParam, (long)lParam) > 0;
}
int PostMessageA(intptr_t hwnd, unsigned int msg, intptr_t wParam, intptr_t lParam) { return post_message(hwnd, msg, wParam, lParam); }
int PostMessage(intptr_t hwnd, unsigned int msg, intptr_t wParam, intptr_t lParam) { return post_message(hwnd, msg, wParam, lParam); }

static intptr_t send_message(intptr_t hwnd, unsigned int msg, intptr_t wParam, intptr_t lParam)
{
    deliver(hwnd, msg, (long)wParam, (long)lParam);
    return 0;
}
intptr_t SendMessageA(intptr_t hwnd, unsigned int msg, intptr_t wParam, intptr_t lParam) { return send_message(hwnd, msg, wParam, lParam); }
intptr_t SendMessage(intptr_t hwnd, unsigned int msg, intptr_t wParam, intptr_t lParam) { return send_message(hwnd, msg, wParam, lParam); }

intptr_t IsWindow(intptr_t hwnd)
{
    XID root, parent, *kids = NULL;
    unsigned int n;
    int ok = 0;
    if (hwnd == 0) return each_peer(NULL, 0, 0, 0, NULL) > 0;
    x_begin();
    if (dpy) {
        x_failed = 0;
        ok = pXQueryTree(dpy, (XID)hwnd, &root, &parent, &kids, &n);
        pXSync(dpy, 0);
        ok = ok && !x_failed;
        if (kids) pXFree(kids);
    }
    x_end();
    return ok;
}
