/* Preload library (LD_PRELOAD) for the serial keying of 007 DraveNix under Mono on Linux.
 * Mono's SerialPort sets and reads the modem lines (DTR, RTS) with ioctl TIOCMSET/TIOCMBIS/TIOCMBIC/
 * TIOCMGET, which a pseudo-terminal (the Winkey keyer stand-in's port) refuses with ENOTTY, so Open
 * fails. Here such a refusal is taken as success: the lines are kept per descriptor, TIOCMGET returns
 * them, and each change is noted, one line "port DTR=0|1 RTS=0|1", in $WIN32STUB_DIR/serial-lines.log
 * (default /tmp/win32stub-<uid>) so the keyer stand-in side (and a test) can see what was keyed.
 * Every other call, and every call on a real serial port, goes to the C library unchanged. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>
#include <sys/ioctl.h>
#include <sys/stat.h>

static int lines[1024];

static void note(int fd)
{
    char link[64], port[1024] = "?", path[1200];
    const char *d = getenv("WIN32STUB_DIR");
    ssize_t n;
    FILE *f;
    snprintf(link, sizeof link, "/proc/self/fd/%d", fd);
    if ((n = readlink(link, port, sizeof port - 1)) > 0) port[n] = 0;
    if (d && *d) snprintf(path, sizeof path, "%s", d);
    else snprintf(path, sizeof path, "/tmp/win32stub-%u", (unsigned)getuid());
    mkdir(path, 0777);
    strncat(path, "/serial-lines.log", sizeof path - strlen(path) - 1);
    if ((f = fopen(path, "a"))) {
        fprintf(f, "%s DTR=%d RTS=%d\n", port, !!(lines[fd] & TIOCM_DTR), !!(lines[fd] & TIOCM_RTS));
        fclose(f);
    }
}

int ioctl(int fd, unsigned long req, ...)
{
    static int (*real)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int r, *bits;
    va_start(ap, req);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real) real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    r = real(fd, req, arg);
    if (r == 0 || errno != ENOTTY || fd < 0 || fd >= 1024) return r;
    if (req != TIOCMGET && req != TIOCMSET && req != TIOCMBIS && req != TIOCMBIC) return r;
    bits = (int *)arg;
    if (req == TIOCMGET) { *bits = lines[fd]; return 0; }
    if (req == TIOCMSET) lines[fd] = *bits;
    if (req == TIOCMBIS) lines[fd] |= *bits;
    if (req == TIOCMBIC) lines[fd] &= ~*bits;
    note(fd);
    return 0;
}
