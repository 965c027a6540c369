/* Stand-in for Windows' winmm.dll (MCI), built as libwinmm.so: no sound device here.
   mciSendStringA answers the commands that clsMMCI sends, from what it was told:
   a WAV file's play time comes from its header, and "playing" lasts that long after "play".
   Each command is written to standard error. No sound is made. */
#include <stdio.h>
#include <string.h>
#include <strings.h>
#include <time.h>

#define MCIERR_INVALID_DEVICE_NAME 263
#define MCIERR_UNRECOGNIZED_COMMAND 261
#define MCIERR_FILE_NOT_FOUND 275
#define MCIERR_OUT_OF_DEVICES 269
#define SLOTS 8

struct device {
    char alias[64];
    long length;      /* ms */
    long from;        /* ms where play started */
    long paused_at;   /* ms, or -1 */
    double started;   /* s, or 0 when not playing */
};
static struct device devs[SLOTS];

static double now(void) {
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return t.tv_sec + t.tv_nsec / 1e9;
}

static unsigned long le(const unsigned char *p, int n) {
    unsigned long v = 0;
    while (n--) v = (v << 8) | p[n];
    return v;
}

/* play time of a RIFF WAVE file in ms, 0 where it can't tell */
static long wav_length(FILE *f) {
    unsigned char h[12], c[8], fmt[16];
    unsigned long rate = 0;
    if (fread(h, 1, 12, f) != 12 || memcmp(h, "RIFF", 4) || memcmp(h + 8, "WAVE", 4)) return 0;
    while (fread(c, 1, 8, f) == 8) {
        unsigned long size = le(c + 4, 4);
        if (!memcmp(c, "fmt ", 4) && size >= 16) {
            if (fread(fmt, 1, 16, f) != 16) return 0;
            rate = le(fmt + 8, 4);
            size -= 16;
        } else if (!memcmp(c, "data", 4)) {
            return rate ? (long)(size * 1000.0 / rate) : 0;
        }
        if (fseek(f, size + (size & 1), SEEK_CUR)) return 0;
    }
    return 0;
}

static struct device *find(const char *alias) {
    for (int i = 0; i < SLOTS; i++)
        if (devs[i].alias[0] && !strcasecmp(devs[i].alias, alias)) return &devs[i];
    return NULL;
}

static long position(struct device *d) {
    if (d->paused_at >= 0) return d->paused_at;
    if (!d->started) return d->from;
    long p = d->from + (long)((now() - d->started) * 1000);
    if (p >= d->length) { d->started = 0; d->from = d->length; return d->length; }
    return p;
}

static int reply(char *ret, unsigned len, const char *text) {
    if (ret && len) snprintf(ret, len, "%s", text);
    return 0;
}

int mciSendStringA(const char *command, char *ret, unsigned len, int hwnd) {
    char verb[16] = "", name[512] = "", rest[512] = "", num[32];
    (void)hwnd;
    fprintf(stderr, "winmm: %s\n", command);
    if (ret && len) ret[0] = 0;
    if (!strncasecmp(command, "open \"", 6)) {
        const char *end = strchr(command + 6, '"');
        if (!end || sscanf(end + 1, " alias %63s", rest) != 1) return MCIERR_UNRECOGNIZED_COMMAND;
        snprintf(name, sizeof name, "%.*s", (int)(end - command - 6), command + 6);
        FILE *f = fopen(name, "rb");
        if (!f) return MCIERR_FILE_NOT_FOUND;
        struct device *d = find(rest);
        for (int i = 0; !d && i < SLOTS; i++) if (!devs[i].alias[0]) d = &devs[i];
        if (!d) { fclose(f); return MCIERR_OUT_OF_DEVICES; }
        memset(d, 0, sizeof *d);
        snprintf(d->alias, sizeof d->alias, "%s", rest);
        d->length = wav_length(f);
        d->paused_at = -1;
        fclose(f);
        return 0;
    }
    if (sscanf(command, "%15s %63s %511[^\n]", verb, name, rest) < 2) return MCIERR_UNRECOGNIZED_COMMAND;
    struct device *d = find(name);
    if (!d) return MCIERR_INVALID_DEVICE_NAME;
    if (!strcasecmp(verb, "set")) return 0;
    if (!strcasecmp(verb, "status")) {
        if (!strcasecmp(rest, "length")) { snprintf(num, sizeof num, "%ld", d->length); return reply(ret, len, num); }
        if (!strcasecmp(rest, "position")) { snprintf(num, sizeof num, "%ld", position(d)); return reply(ret, len, num); }
        if (!strcasecmp(rest, "mode")) {
            long p = position(d);
            return reply(ret, len, d->paused_at >= 0 ? "paused" : (d->started && p < d->length) ? "playing" : "stopped");
        }
        return MCIERR_UNRECOGNIZED_COMMAND;
    }
    if (!strcasecmp(verb, "play")) {
        long from = 0;
        sscanf(rest, "from %ld", &from);
        d->from = from < d->length ? from : d->length;
        d->paused_at = -1;
        d->started = now();
        return 0;
    }
    if (!strcasecmp(verb, "pause")) { d->paused_at = position(d); return 0; }
    if (!strcasecmp(verb, "resume")) {
        if (d->paused_at >= 0) { d->from = d->paused_at; d->paused_at = -1; d->started = now(); }
        return 0;
    }
    if (!strcasecmp(verb, "stop")) { d->from = position(d); d->paused_at = -1; d->started = 0; return 0; }
    if (!strcasecmp(verb, "close")) { d->alias[0] = 0; return 0; }
    return MCIERR_UNRECOGNIZED_COMMAND;
}

int mciGetErrorStringA(int error, char *buffer, unsigned len) {
    const char *text =
        error == MCIERR_FILE_NOT_FOUND ? "The specified file was not found." :
        error == MCIERR_INVALID_DEVICE_NAME ? "The specified device is not open or is not recognized." :
        error == MCIERR_UNRECOGNIZED_COMMAND ? "The specified command was not recognized." :
        error == MCIERR_OUT_OF_DEVICES ? "No more devices can be opened." : NULL;
    if (!text || !buffer || !len) return 0;
    snprintf(buffer, len, "%s", text);
    return 1;
}
