/* Stand-in for the kernel32/user32/winmm/shell32 calls that 007 DraveNix's main window and Module1 make
 * (clock, sleep, OS version, window lookup and placement, ShellExecute), for running under Mono on Linux.
 * Not the Windows implementation: time calls use the system clock; window calls see no foreign windows
 * (EnumWindows lists none, placement calls succeed and change nothing); ShellExecute hands the document
 * to xdg-open. */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>
#include <unistd.h>
#include <sys/time.h>

typedef struct { uint16_t wYear, wMonth, wDayOfWeek, wDay, wHour, wMinute, wSecond, wMilliseconds; } SYSTEMTIME_STUB;
typedef struct { int32_t left, top, right, bottom; } RECT_STUB;

/* kernel32 */
unsigned int GetSystemTime(SYSTEMTIME_STUB *st)
{
    struct timeval tv;
    struct tm tm;
    gettimeofday(&tv, NULL);
    gmtime_r(&tv.tv_sec, &tm);
    st->wYear = tm.tm_year + 1900; st->wMonth = tm.tm_mon + 1; st->wDayOfWeek = tm.tm_wday; st->wDay = tm.tm_mday;
    st->wHour = tm.tm_hour; st->wMinute = tm.tm_min; st->wSecond = tm.tm_sec; st->wMilliseconds = tv.tv_usec / 1000;
    return 1;
}

void Sleep(int ms) { if (ms > 0) usleep((useconds_t)ms * 1000); }

/* OSVERSIONINFO (ANSI): size, major, minor, build, platform, 128-char service pack text */
int GetVersionExA(int32_t *info)
{
    info[1] = 6; info[2] = 1; info[3] = 7601; info[4] = 2;   /* reports Windows 7, VER_PLATFORM_WIN32_NT */
    memset(&info[5], 0, 128);
    return 1;
}

/* winmm: milliseconds since an arbitrary start */
int64_t timeGetTime(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return (int64_t)(uint32_t)(ts.tv_sec * 1000 + ts.tv_nsec / 1000000);
}

/* user32: no foreign windows are visible */
int EnumWindows(void *callback, intptr_t lParam) { (void)callback; (void)lParam; return 1; }
static int no_text(char *buf, int n) { if (buf && n > 0) buf[0] = 0; return 0; }
int GetWindowText(intptr_t h, char *buf, int n) { (void)h; return no_text(buf, n); }
int GetWindowTextA(intptr_t h, char *buf, int n) { (void)h; return no_text(buf, n); }
int GetWindowTextW(intptr_t h, char *buf, int n) { (void)h; return no_text(buf, n); }
int GetClassName(intptr_t h, char *buf, int n) { (void)h; return no_text(buf, n); }
int GetClassNameA(intptr_t h, char *buf, int n) { (void)h; return no_text(buf, n); }
int GetClassNameW(intptr_t h, char *buf, int n) { (void)h; return no_text(buf, n); }
intptr_t GetWindow(intptr_t h, unsigned int cmd) { (void)h; (void)cmd; return 0; }
int SetForegroundWindow(intptr_t h) { (void)h; return 1; }
int GetWindowRect(intptr_t h, RECT_STUB *r) { (void)h; memset(r, 0, sizeof *r); return 1; }
int CopyRect(RECT_STUB *dst, const RECT_STUB *src) { *dst = *src; return 1; }
int SetWindowPos(intptr_t h, intptr_t after, int x, int y, int cx, int cy, unsigned int flags)
{ (void)h; (void)after; (void)x; (void)y; (void)cx; (void)cy; (void)flags; return 1; }
int SetWindowPosA(intptr_t h, intptr_t after, int x, int y, int cx, int cy, unsigned int flags)
{ return SetWindowPos(h, after, x, y, cx, cy, flags); }
int SetWindowPosW(intptr_t h, intptr_t after, int x, int y, int cx, int cy, unsigned int flags)
{ return SetWindowPos(h, after, x, y, cx, cy, flags); }

/* shell32: opens the document with the desktop's default program; returns > 32 on success like Windows */
intptr_t ShellExecuteA(intptr_t hwnd, const char *op, const char *file, const char *params, const char *dir, int show)
{
    char cmd[4096], path[2048];
    size_t i;
    (void)hwnd; (void)op; (void)params; (void)show;
    if (!file) return 2;
    for (i = 0; file[i] && i + 1 < sizeof path; i++) path[i] = file[i] == '\\' ? '/' : file[i];
    path[i] = 0;
    snprintf(cmd, sizeof cmd, "%s%s%sxdg-open '%s' >/dev/null 2>&1 &", dir && *dir ? "cd '" : "", dir && *dir ? dir : "", dir && *dir ? "' && " : "", path);
    return system(cmd) == 0 ? 42 : 2;
}
