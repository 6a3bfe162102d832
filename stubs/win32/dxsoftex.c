/* Stand-in for DXSOFTEX.dll, the vendor exchange DLL between a CW program (decoder CWGet, sender CWType)
 * and the programs that use it (002 CWGetInterface, 007 ComPortCWw), for running them under Mono on Linux.
 *
 * The queues are files shared by every process, in $WIN32STUB_DIR/dxsoftex (default /tmp/win32stub-<uid>):
 *   rx<channel>  decoded characters, CW decoder -> program    (_DxsoftPutSymToRxBuffer / _DxsoftGetSymFromRxBuffer)
 *   tx           characters to send, program -> CW sender     (_DxsoftPutSymToTxBuffer / _DxsoftGetSymFromTxBuffer)
 * Each file is an 8-byte read offset followed by the queued bytes; every call locks it (flock).
 * A read returns the character code, or -1 when the queue is empty. */
#include <stdio.h>
#include <stdlib.h>
#include <stdint.h>
#include <string.h>
#include <unistd.h>
#include <fcntl.h>
#include <sys/file.h>
#include <sys/stat.h>

static int queue_dir(char *out, size_t n)
{
    const char *d = getenv("WIN32STUB_DIR");
    char base[3072];
    if (d && *d) snprintf(base, sizeof base, "%s", d);
    else snprintf(base, sizeof base, "/tmp/win32stub-%u", (unsigned)getuid());
    mkdir(base, 0777);
    snprintf(out, n, "%s/dxsoftex", base);
    mkdir(out, 0777);
    return access(out, W_OK) == 0;
}

static int queue_open(const char *name)
{
    char dir[3200], path[3400];
    int fd;
    if (!queue_dir(dir, sizeof dir)) return -1;
    snprintf(path, sizeof path, "%s/%s", dir, name);
    if ((fd = open(path, O_RDWR | O_CREAT, 0666)) < 0) return -1;
    flock(fd, LOCK_EX);
    return fd;
}

static void queue_close(int fd) { flock(fd, LOCK_UN); close(fd); }

static int queue_put(const char *name, unsigned char c)
{
    int64_t zero = 0;
    struct stat st;
    int fd = queue_open(name), ok;
    if (fd < 0) return 0;
    fstat(fd, &st);
    if (st.st_size < 8) { pwrite(fd, &zero, 8, 0); st.st_size = 8; }
    ok = pwrite(fd, &c, 1, st.st_size) == 1;
    queue_close(fd);
    return ok;
}

static int queue_get(const char *name)
{
    int64_t pos = 0;
    struct stat st;
    unsigned char c;
    int fd = queue_open(name), r = -1;
    if (fd < 0) return -1;
    fstat(fd, &st);
    if (st.st_size > 8 && pread(fd, &pos, 8, 0) == 8 && 8 + pos < st.st_size && pread(fd, &c, 1, 8 + pos) == 1) {
        r = c;
        pos++;
        if (8 + pos >= st.st_size) { pos = 0; ftruncate(fd, 8); } /* all read: start the file anew */
        pwrite(fd, &pos, 8, 0);
    }
    queue_close(fd);
    return r;
}

static const char *rx_name(int ch, char *buf, size_t n) { snprintf(buf, n, "rx%d", ch); return buf; }

/* 1 when the exchange (the queue folder) can be used, else 0 */
int _DxsoftExchangeInit(int channel)
{
    char dir[3200];
    (void)channel;
    return queue_dir(dir, sizeof dir) ? 1 : 0;
}

int _DxsoftGetSymFromRxBuffer(int channel)
{
    char n[32];
    return queue_get(rx_name(channel, n, sizeof n));
}

int _DxsoftPutSymToTxBuffer(char c) { return queue_put("tx", (unsigned char)c); }

int _DxsoftGetSymFromTxBuffer(void) { return queue_get("tx"); }

/* the CW decoder's side: puts one decoded character into a channel's receive queue */
int _DxsoftPutSymToRxBuffer(int channel, char c)
{
    char n[32];
    return queue_put(rx_name(channel, n, sizeof n), (unsigned char)c);
}
