/* Stand-in for the winmm calls of 007 DraveNix (soundAPI, ComPortCWw, SoundRecorder, Form1), for running
 * under Mono on Linux, on a machine with no sound card. Not the Windows implementation.
 *
 * Devices: one wave-in device "Stand-in line in" and one wave-out device "Stand-in speaker".
 * mciSendString: "open new type waveaudio alias A", "record A", "stop A", "save A \"path\"", "close A".
 *   Recording takes what a silent line in gives (silence), 11025 Hz, 8 bit, mono, the MCI default
 *   format, for as long as the recording ran; "save" writes it as a RIFF WAVE file.
 * PlaySound(file, 0, flags): checks the file is a WAVE file and notes it, one line each, in
 *   $WIN32STUB_DIR/winmm-played.log (default /tmp/win32stub-<uid>); returns 1, or 0 for no such file.
 * Strings arrive as UTF-8; backslashes in paths are taken as '/'. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <stdint.h>
#include <time.h>
#include <unistd.h>
#include <sys/stat.h>

#pragma pack(push, 1)
typedef struct {
    uint16_t wMid, wPid;
    uint32_t vDriverVersion;
    char szPname[32];
    uint32_t dwFormats;
    uint16_t wChannels, wReserved;
} WAVEINCAPS_STUB;
#pragma pack(pop)

typedef struct {
    uint16_t wMid, wPid;
    uint32_t vDriverVersion;
    char szPname[32];
    uint32_t dwFormats;
    uint16_t wChannels, wReserved;
    uint32_t dwSupport;
} WAVEOUTCAPS_STUB;

#define MMSYSERR_BADDEVICEID 2
#define WAVE_FORMATS_11K 0x0FFF /* 11/22/44 kHz, mono/stereo, 8/16 bit */
#define RATE 11025

int waveInGetNumDevs(void) { return 1; }
int waveOutGetNumDevs(void) { return 1; }

int waveInGetDevCaps(int id, WAVEINCAPS_STUB *caps, int size)
{
    WAVEINCAPS_STUB c;
    if (id != 0) return MMSYSERR_BADDEVICEID;
    memset(&c, 0, sizeof c);
    c.vDriverVersion = 0x0100;
    snprintf(c.szPname, sizeof c.szPname, "Stand-in line in");
    c.dwFormats = WAVE_FORMATS_11K;
    c.wChannels = 1;
    memcpy(caps, &c, size < (int)sizeof c ? (size_t)size : sizeof c);
    return 0;
}

int waveOutGetDevCaps(int id, WAVEOUTCAPS_STUB *caps, int size)
{
    WAVEOUTCAPS_STUB c;
    if (id != 0) return MMSYSERR_BADDEVICEID;
    memset(&c, 0, sizeof c);
    c.vDriverVersion = 0x0100;
    snprintf(c.szPname, sizeof c.szPname, "Stand-in speaker");
    c.dwFormats = WAVE_FORMATS_11K;
    c.wChannels = 2;
    memcpy(caps, &c, size < (int)sizeof c ? (size_t)size : sizeof c);
    return 0;
}
int waveInGetDevCapsA(int id, WAVEINCAPS_STUB *c, int s) { return waveInGetDevCaps(id, c, s); }
int waveOutGetDevCapsA(int id, WAVEOUTCAPS_STUB *c, int s) { return waveOutGetDevCaps(id, c, s); }

/* ---- MCI waveaudio ---- */
#define MCIERR_INVALID_DEVICE_NAME 263
#define MCIERR_UNRECOGNIZED_COMMAND 261
#define MCIERR_FILE_NOT_SAVED 286
#define MCIERR_DEVICE_OPEN 265

static struct {
    char alias[64];
    int open, recording;
    double started, seconds; /* seconds recorded so far */
} dev;

static double now(void)
{
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return t.tv_sec + t.tv_nsec / 1e9;
}

static void fix_path(char *p)
{
    for (; *p; p++) if (*p == '\\') *p = '/';
}

static void put32(FILE *f, uint32_t v) { fputc(v & 255, f); fputc(v >> 8 & 255, f); fputc(v >> 16 & 255, f); fputc(v >> 24, f); }
static void put16(FILE *f, uint16_t v) { fputc(v & 255, f); fputc(v >> 8, f); }

static int save_wav(const char *path)
{
    uint32_t n = (uint32_t)(dev.seconds * RATE), i;
    FILE *f = fopen(path, "wb");
    if (!f) return MCIERR_FILE_NOT_SAVED;
    fwrite("RIFF", 1, 4, f); put32(f, 36 + n); fwrite("WAVEfmt ", 1, 8, f);
    put32(f, 16); put16(f, 1); put16(f, 1); put32(f, RATE); put32(f, RATE); put16(f, 1); put16(f, 8);
    fwrite("data", 1, 4, f); put32(f, n);
    for (i = 0; i < n; i++) fputc(0x80, f); /* 8-bit silence */
    return fclose(f) == 0 ? 0 : MCIERR_FILE_NOT_SAVED;
}

int mciSendString(const char *command, char *ret, int retSize, void *callback)
{
    char cmd[2048], verb[32] = "", name[64] = "";
    char *rest;
    (void)callback;
    if (ret && retSize > 0) ret[0] = 0;
    if (!command) return MCIERR_UNRECOGNIZED_COMMAND;
    snprintf(cmd, sizeof cmd, "%s", command);
    if (sscanf(cmd, "%31s %63s", verb, name) < 2) return MCIERR_UNRECOGNIZED_COMMAND;
    if (!strcasecmp(verb, "open")) {
        char *a = strstr(cmd, " alias ");
        if (!strstr(cmd, "waveaudio") || !a) return MCIERR_UNRECOGNIZED_COMMAND;
        if (dev.open) return MCIERR_DEVICE_OPEN;
        memset(&dev, 0, sizeof dev);
        sscanf(a + 7, "%63s", dev.alias);
        dev.open = 1;
        return 0;
    }
    if (!dev.open || strcasecmp(name, dev.alias)) return MCIERR_INVALID_DEVICE_NAME;
    if (dev.recording && (!strcasecmp(verb, "stop") || !strcasecmp(verb, "save") || !strcasecmp(verb, "close"))) {
        dev.seconds += now() - dev.started;
        dev.recording = 0;
    }
    if (!strcasecmp(verb, "record")) {
        dev.recording = 1;
        dev.started = now();
        return 0;
    }
    if (!strcasecmp(verb, "stop")) return 0;
    if (!strcasecmp(verb, "close")) { dev.open = 0; return 0; }
    if (!strcasecmp(verb, "save")) {
        rest = strstr(cmd, dev.alias) + strlen(dev.alias);
        while (*rest == ' ') rest++;
        if (*rest == '"') { rest++; char *q = strchr(rest, '"'); if (q) *q = 0; }
        fix_path(rest);
        return save_wav(rest);
    }
    return MCIERR_UNRECOGNIZED_COMMAND;
}
int mciSendStringA(const char *c, char *r, int n, void *cb) { return mciSendString(c, r, n, cb); }

/* ---- PlaySound ---- */
int PlaySound(const char *file, int module, int flags)
{
    char path[4096], head[12], log[3200];
    const char *d = getenv("WIN32STUB_DIR");
    FILE *f;
    (void)module;
    if (!file) return 0;
    snprintf(path, sizeof path, "%s", file);
    fix_path(path);
    if (!(f = fopen(path, "rb"))) return 0;
    if (fread(head, 1, 12, f) != 12 || memcmp(head, "RIFF", 4) || memcmp(head + 8, "WAVE", 4)) { fclose(f); return 0; }
    fclose(f);
    if (d && *d) snprintf(log, sizeof log, "%s", d);
    else snprintf(log, sizeof log, "/tmp/win32stub-%u", (unsigned)getuid());
    mkdir(log, 0777);
    strncat(log, "/winmm-played.log", sizeof log - strlen(log) - 1);
    if ((f = fopen(log, "a"))) { fprintf(f, "%s %d\n", path, flags); fclose(f); }
    return 1;
}
int PlaySoundA(const char *f, int m, int fl) { return PlaySound(f, m, fl); }
