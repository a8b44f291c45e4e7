/*
 * Stand-in for Windows' winmm.dll (built as libwinmm.so), which does not exist on Linux.
 * GarroNia declares mciSendStringA from winmm.dll; GarroNia.exe.config maps winmm.dll to this
 * library for Mono. It exports only mciSendStringA and does the work of the MCI commands the
 * program sends, without a sound device:
 *   open <file|new> [type <t>] [alias <a>], set, record, play, stop, save <a> <file>, close <a|all>,
 *   status <a> mode|length|position.
 * A recording is timed by the clock; save writes a valid PCM WAV of silence of the recorded length.
 * Playing makes no sound: the device reports "playing" for the file's length.
 * Replies and error numbers follow MCI (0 = success).
 */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <time.h>
#include <sys/stat.h>

#define MCIERR_BASE 256
#define MCIERR_UNRECOGNIZED_COMMAND (MCIERR_BASE + 5)
#define MCIERR_INVALID_DEVICE_NAME (MCIERR_BASE + 7)
#define MCIERR_FILE_NOT_FOUND (MCIERR_BASE + 19)
#define MCIERR_FILE_NOT_SAVED (MCIERR_BASE + 30)
#define MCIERR_DUPLICATE_ALIAS (MCIERR_BASE + 33)
#define MCIERR_MISSING_PARAMETER (MCIERR_BASE + 61)
#define MCIERR_OUT_OF_MEMORY (MCIERR_BASE + 8)

#define MAXDEV 16
#define MAXTOK 32

typedef struct {
    int used;
    char alias[128];
    char path[1024];
    int isnew;                  /* opened with "new" to record */
    int mode;                   /* 0 stopped, 1 playing, 2 recording */
    double started;             /* clock at play/record start */
    double recorded;            /* seconds recorded so far */
    double length;              /* seconds of the opened file */
    int bits, channels, rate;
} Device;

static Device devs[MAXDEV];

static double now(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return ts.tv_sec + ts.tv_nsec / 1e9;
}

/* Splits the command into words; "quoted text" is one word without its quotes. */
static int tokenize(char *s, char **tok)
{
    int n = 0;
    while (*s && n < MAXTOK) {
        while (*s == ' ' || *s == '\t') s++;
        if (!*s) break;
        if (*s == '"') {
            tok[n++] = ++s;
            while (*s && *s != '"') s++;
        } else {
            tok[n++] = s;
            while (*s && *s != ' ' && *s != '\t') s++;
        }
        if (*s) *s++ = 0;
    }
    return n;
}

/* Windows paths from the program: backslashes become slashes. */
static void unixpath(char *dst, const char *src, size_t len)
{
    size_t i;
    for (i = 0; src[i] && i < len - 1; i++) dst[i] = src[i] == '\\' ? '/' : src[i];
    dst[i] = 0;
}

static Device *find(const char *alias)
{
    int i;
    for (i = 0; i < MAXDEV; i++)
        if (devs[i].used && strcasecmp(devs[i].alias, alias) == 0) return &devs[i];
    return NULL;
}

static void reply(char *ret, unsigned int len, const char *text)
{
    if (ret && len > 0) {
        strncpy(ret, text, len - 1);
        ret[len - 1] = 0;
    }
}

/* Seconds of sound in a PCM WAV file, 0 when it is not one (e.g. mp3). */
static double wavlength(const char *path)
{
    unsigned char h[44];
    FILE *f = fopen(path, "rb");
    double sec = 0;
    if (!f) return 0;
    if (fread(h, 1, 44, f) == 44 && memcmp(h, "RIFF", 4) == 0 && memcmp(h + 8, "WAVE", 4) == 0) {
        unsigned int byterate = h[28] | h[29] << 8 | h[30] << 16 | (unsigned int)h[31] << 24;
        unsigned int datalen = h[40] | h[41] << 8 | h[42] << 16 | (unsigned int)h[43] << 24;
        if (byterate) sec = (double)datalen / byterate;
    }
    fclose(f);
    return sec;
}

static void put16(unsigned char *p, unsigned int v) { p[0] = v & 255; p[1] = v >> 8 & 255; }
static void put32(unsigned char *p, unsigned int v) { put16(p, v & 0xffff); put16(p + 2, v >> 16); }

static int savewav(Device *d, const char *path)
{
    unsigned int blockalign = d->channels * d->bits / 8;
    unsigned int frames = (unsigned int)(d->recorded * d->rate);
    unsigned int datalen = frames * blockalign;
    unsigned char h[44];
    unsigned char zero[4096];
    unsigned int left;
    FILE *f = fopen(path, "wb");
    if (!f) return MCIERR_FILE_NOT_SAVED;
    memcpy(h, "RIFF", 4); put32(h + 4, 36 + datalen); memcpy(h + 8, "WAVEfmt ", 8);
    put32(h + 16, 16); put16(h + 20, 1); put16(h + 22, d->channels); put32(h + 24, d->rate);
    put32(h + 28, d->rate * blockalign); put16(h + 32, blockalign); put16(h + 34, d->bits);
    memcpy(h + 36, "data", 4); put32(h + 40, datalen);
    fwrite(h, 1, 44, f);
    /* Silence: 0 for 16-bit samples, 128 for 8-bit ones. */
    memset(zero, d->bits == 8 ? 128 : 0, sizeof zero);
    for (left = datalen; left > 0;) {
        unsigned int n = left < sizeof zero ? left : sizeof zero;
        if (fwrite(zero, 1, n, f) != n) { fclose(f); return MCIERR_FILE_NOT_SAVED; }
        left -= n;
    }
    if (fclose(f) != 0) return MCIERR_FILE_NOT_SAVED;
    return 0;
}

/* Ends playing once the file's length has passed. */
static void settle(Device *d)
{
    if (d->mode == 1 && now() - d->started >= d->length) d->mode = 0;
}

static void stop(Device *d)
{
    if (d->mode == 2) d->recorded += now() - d->started;
    d->mode = 0;
}

int mciSendStringA(const char *command, char *ret, unsigned int retlen, int callback)
{
    char buf[2048];
    char *tok[MAXTOK];
    char text[64];
    int n, i;
    Device *d;
    (void)callback;

    reply(ret, retlen, "");
    if (!command) return MCIERR_MISSING_PARAMETER;
    strncpy(buf, command, sizeof buf - 1);
    buf[sizeof buf - 1] = 0;
    n = tokenize(buf, tok);
    if (n < 2) return MCIERR_MISSING_PARAMETER;

    if (strcasecmp(tok[0], "open") == 0) {
        const char *alias = tok[1];
        char path[1024];
        struct stat st;
        for (i = 2; i + 1 < n; i++)
            if (strcasecmp(tok[i], "alias") == 0) alias = tok[i + 1];
        if (find(alias)) return MCIERR_DUPLICATE_ALIAS;
        unixpath(path, tok[1], sizeof path);
        if (strcasecmp(tok[1], "new") != 0 && (stat(path, &st) != 0 || !S_ISREG(st.st_mode)))
            return MCIERR_FILE_NOT_FOUND;
        for (i = 0; i < MAXDEV && devs[i].used; i++) ;
        if (i == MAXDEV) return MCIERR_OUT_OF_MEMORY;
        d = &devs[i];
        memset(d, 0, sizeof *d);
        d->used = 1;
        strncpy(d->alias, alias, sizeof d->alias - 1);
        d->isnew = strcasecmp(tok[1], "new") == 0;
        if (!d->isnew) {
            memcpy(d->path, path, sizeof d->path);
            d->length = wavlength(path);
        }
        d->bits = 16; d->channels = 1; d->rate = 11025;
        return 0;
    }

    if (strcasecmp(tok[0], "close") == 0 && strcasecmp(tok[1], "all") == 0) {
        for (i = 0; i < MAXDEV; i++) devs[i].used = 0;
        return 0;
    }

    d = find(tok[1]);
    if (!d) return MCIERR_INVALID_DEVICE_NAME;
    settle(d);

    if (strcasecmp(tok[0], "close") == 0) {
        d->used = 0;
        return 0;
    }
    if (strcasecmp(tok[0], "set") == 0) {
        for (i = 2; i + 1 < n; i++) {
            if (strcasecmp(tok[i], "bitspersample") == 0) d->bits = atoi(tok[i + 1]) == 8 ? 8 : 16;
            else if (strcasecmp(tok[i], "channels") == 0) d->channels = atoi(tok[i + 1]) == 2 ? 2 : 1;
            else if (strcasecmp(tok[i], "samplespersec") == 0 && atoi(tok[i + 1]) > 0) d->rate = atoi(tok[i + 1]);
        }
        return 0;
    }
    if (strcasecmp(tok[0], "record") == 0) {
        if (!d->isnew) return MCIERR_UNRECOGNIZED_COMMAND;
        stop(d);
        d->mode = 2;
        d->started = now();
        return 0;
    }
    if (strcasecmp(tok[0], "play") == 0) {
        stop(d);
        if (d->isnew) d->length = d->recorded;
        d->mode = 1;
        d->started = now();
        return 0;
    }
    if (strcasecmp(tok[0], "stop") == 0 || strcasecmp(tok[0], "pause") == 0) {
        stop(d);
        return 0;
    }
    if (strcasecmp(tok[0], "save") == 0) {
        char path[1024];
        if (n < 3) return MCIERR_MISSING_PARAMETER;
        if (!d->isnew) return MCIERR_UNRECOGNIZED_COMMAND;
        stop(d);
        unixpath(path, tok[2], sizeof path);
        return savewav(d, path);
    }
    if (strcasecmp(tok[0], "status") == 0) {
        if (n < 3) return MCIERR_MISSING_PARAMETER;
        if (strcasecmp(tok[2], "mode") == 0) {
            reply(ret, retlen, d->mode == 2 ? "recording" : d->mode == 1 ? "playing" : "stopped");
        } else if (strcasecmp(tok[2], "length") == 0) {
            double sec = d->isnew ? d->recorded + (d->mode == 2 ? now() - d->started : 0) : d->length;
            snprintf(text, sizeof text, "%ld", (long)(sec * 1000));
            reply(ret, retlen, text);
        } else if (strcasecmp(tok[2], "position") == 0) {
            double sec = d->mode ? now() - d->started : 0;
            snprintf(text, sizeof text, "%ld", (long)(sec * 1000));
            reply(ret, retlen, text);
        } else {
            return MCIERR_UNRECOGNIZED_COMMAND;
        }
        return 0;
    }
    return MCIERR_UNRECOGNIZED_COMMAND;
}
