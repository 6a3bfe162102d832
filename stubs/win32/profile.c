/* Stand-in for the Windows kernel32 profile (ini file) calls, for running the programs under Mono on Linux.
 * Not the Windows implementation: it reads and writes plain "[section]" / "key=value" text files.
 * Mono hands strings over as UTF-8 char*, paths arrive with backslashes. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

static void unix_path(const char *in, char *out, size_t n)
{
    size_t i;
    for (i = 0; in && in[i] && i + 1 < n; i++) out[i] = in[i] == '\\' ? '/' : in[i];
    out[i] = 0;
}

static char *trim(char *s)
{
    char *e;
    while (*s && isspace((unsigned char)*s)) s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = 0;
    return s;
}

/* reads the whole file into a list of lines; returns the count */
static int read_lines(const char *file, char ***lines)
{
    char path[4096], buf[8192];
    int n = 0, cap = 64;
    FILE *f;
    unix_path(file, path, sizeof path);
    *lines = malloc(cap * sizeof(char *));
    f = fopen(path, "r");
    if (!f) return 0;
    while (fgets(buf, sizeof buf, f)) {
        size_t l = strlen(buf);
        while (l && (buf[l - 1] == '\n' || buf[l - 1] == '\r')) buf[--l] = 0;
        if (n == cap) *lines = realloc(*lines, (cap *= 2) * sizeof(char *));
        (*lines)[n++] = strdup(buf);
    }
    fclose(f);
    return n;
}

static void free_lines(char **lines, int n)
{
    for (int i = 0; i < n; i++) free(lines[i]);
    free(lines);
}

static int is_section(const char *line, const char *app)
{
    char tmp[8192], *t;
    strncpy(tmp, line, sizeof tmp - 1); tmp[sizeof tmp - 1] = 0;
    t = trim(tmp);
    if (*t != '[') return 0;
    if (!app) return 1;
    t++;
    char *e = strchr(t, ']');
    if (!e) return 0;
    *e = 0;
    return strcasecmp(trim(t), app) == 0;
}

/* returns pointer to the value if line holds key */
static const char *key_value(const char *line, const char *key, char *tmp, size_t n)
{
    char *eq, *k;
    strncpy(tmp, line, n - 1); tmp[n - 1] = 0;
    eq = strchr(tmp, '=');
    if (!eq) return NULL;
    *eq = 0;
    k = trim(tmp);
    if (strcasecmp(k, key) != 0) return NULL;
    return trim(eq + 1);
}

/* copies src into buf (size bytes) without cutting a UTF-8 character; returns characters copied */
static int copy_out(char *buf, int size, const char *src)
{
    int i = 0, chars = 0;
    if (!buf || size <= 0) return 0;
    while (src[i] && i < size - 1) {
        int len = 1;
        unsigned char c = (unsigned char)src[i];
        if (c >= 0xF0) len = 4; else if (c >= 0xE0) len = 3; else if (c >= 0xC0) len = 2;
        if (i + len > size - 1) break;
        memcpy(buf + i, src + i, len);
        i += len; chars++;
    }
    buf[i] = 0;
    return chars;
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def, char *buf, int size, const char *file)
{
    char **lines, tmp[8192];
    int n = read_lines(file, &lines), in = 0, r;
    const char *v = NULL;
    for (int i = 0; i < n && !v; i++) {
        if (is_section(lines[i], NULL)) { in = is_section(lines[i], app); continue; }
        if (in && key) v = key_value(lines[i], key, tmp, sizeof tmp);
    }
    r = copy_out(buf, size, v ? v : (def ? def : ""));
    free_lines(lines, n);
    return r;
}

int GetPrivateProfileStringW(const char *app, const char *key, const char *def, char *buf, int size, const char *file)
{
    return GetPrivateProfileStringA(app, key, def, buf, size, file);
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *val, const char *file)
{
    char **lines, tmp[8192], path[4096];
    int n = read_lines(file, &lines), in = 0, sec = -1, last = -1, done = 0;
    FILE *f;
    if (!app) { free_lines(lines, n); return 0; }
    unix_path(file, path, sizeof path);
    f = fopen(path, "w");
    if (!f) { free_lines(lines, n); return 0; }
    for (int i = 0; i < n; i++) {
        if (is_section(lines[i], NULL)) {
            if (in && !done && key && val) { fprintf(f, "%s=%s\n", key, val); done = 1; }
            in = is_section(lines[i], app);
            if (in) sec = i;
            if (in && !key) continue; /* delete the section */
        } else if (in) {
            if (!key) continue;
            if (key_value(lines[i], key, tmp, sizeof tmp)) {
                if (val && !done) fprintf(f, "%s=%s\n", key, val);
                done = 1;
                continue;
            }
        }
        fprintf(f, "%s\n", lines[i]);
        last = i;
    }
    (void)last;
    if (key && val && !done) {
        if (sec < 0) fprintf(f, "[%s]\n", app);
        fprintf(f, "%s=%s\n", key, val);
    }
    fclose(f);
    free_lines(lines, n);
    return 1;
}

int WritePrivateProfileStringW(const char *app, const char *key, const char *val, const char *file)
{
    return WritePrivateProfileStringA(app, key, val, file);
}
