/* Stand-in for the sound device behind winmm's mciSendString (DFWave), for Mono on Linux. It
   understands the commands DFWave sends: open "file" type waveaudio|sequencer alias A, play A,
   stop A, status A mode, close A. It checks the file and takes the play length from it (wave: data
   bytes / byte rate; MIDI: its ticks at its tempo), then plays silently for that long. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>

#define MCIERR_UNRECOGNIZED_COMMAND 261
#define MCIERR_INVALID_DEVICE_NAME 263
#define MCIERR_FILE_NOT_FOUND 275
#define MCIERR_DUPLICATE_ALIAS 289
#define MCIERR_INVALID_FILE 304

typedef struct { char alias[64]; double length, started; int playing; } device;
static device devices[64];

static double now(void)
{
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return t.tv_sec + t.tv_nsec / 1e9;
}

static unsigned long be(const unsigned char *p, int n)
{
    unsigned long v = 0;
    while (n--) v = v << 8 | *p++;
    return v;
}

static unsigned long le(const unsigned char *p, int n)
{
    unsigned long v = 0;
    while (n--) v = v << 8 | p[n];
    return v;
}

static unsigned long varlen(const unsigned char **p, const unsigned char *end)
{
    unsigned long v = 0;
    while (*p < end) {
        unsigned char c = *(*p)++;
        v = v << 7 | (c & 0x7F);
        if (!(c & 0x80)) break;
    }
    return v;
}

/* Seconds of a RIFF WAVE file, or -1 when it is none. */
static double wave_length(const unsigned char *b, long n)
{
    unsigned long rate = 0;
    long i = 12;
    if (n < 12 || memcmp(b, "RIFF", 4) || memcmp(b + 8, "WAVE", 4)) return -1;
    while (i + 8 <= n) {
        unsigned long size = le(b + i + 4, 4);
        if (!memcmp(b + i, "fmt ", 4) && i + 16 <= n) rate = le(b + i + 16, 4);
        if (!memcmp(b + i, "data", 4)) return rate ? (double)size / rate : -1;
        i += 8 + size + (size & 1);
    }
    return -1;
}

/* Seconds of a standard MIDI file, or -1 when it is none. */
static double midi_length(const unsigned char *b, long n)
{
    static unsigned long tick[4096], tempo[4096];
    int tempos = 0, tracks, t, i;
    unsigned long division, last = 0, at;
    const unsigned char *p;
    double seconds = 0;
    if (n < 14 || memcmp(b, "MThd", 4)) return -1;
    tracks = be(b + 10, 2);
    division = be(b + 12, 2);
    if (!division || division & 0x8000) return -1;
    p = b + 8 + be(b + 4, 4);
    for (t = 0; t < tracks && p + 8 <= b + n; t++) {
        const unsigned char *end = p + 8 + be(p + 4, 4);
        unsigned char status = 0;
        if (memcmp(p, "MTrk", 4) || end > b + n) return -1;
        at = 0;
        for (p += 8; p < end;) {
            at += varlen(&p, end);
            if (*p & 0x80) status = *p++;
            if (status == 0xFF) {
                unsigned char type = *p++;
                unsigned long len = varlen(&p, end);
                if (type == 0x51 && len == 3 && tempos < 4096) {
                    tick[tempos] = at;
                    tempo[tempos++] = be(p, 3);
                }
                p += len;
            } else if (status == 0xF0 || status == 0xF7) {
                p += varlen(&p, end);
            } else {
                p += (status & 0xE0) == 0xC0 ? 1 : 2;
            }
        }
        if (at > last) last = at;
        p = end;
    }
    /* Walk the tempo changes in tick order; 500000 microseconds a quarter note until the first. */
    for (at = 0; ; ) {
        unsigned long next = last, us = 500000;
        int found = -1;
        for (i = 0; i < tempos; i++)
            if (tick[i] <= at && (found < 0 || tick[i] >= tick[found])) found = i;
        if (found >= 0) us = tempo[found];
        for (i = 0; i < tempos; i++)
            if (tick[i] > at && tick[i] < next) next = tick[i];
        seconds += (double)(next - at) * us / division / 1e6;
        if (next >= last) break;
        at = next;
    }
    return seconds;
}

static device *find(const char *alias)
{
    int i;
    for (i = 0; i < 64; i++)
        if (devices[i].alias[0] && !strcmp(devices[i].alias, alias)) return &devices[i];
    return NULL;
}

static int open_device(const char *args)
{
    char path[1024], type[32], alias[64], *c;
    unsigned char *data;
    long n;
    FILE *f;
    double length;
    device *d;
    if (sscanf(args, " \"%1023[^\"]\" type %31s alias %63s", path, type, alias) != 3 &&
        sscanf(args, " %1023s type %31s alias %63s", path, type, alias) != 3)
        return MCIERR_UNRECOGNIZED_COMMAND;
    if (find(alias)) return MCIERR_DUPLICATE_ALIAS;
    for (c = path; *c; c++)
        if (*c == '\\') *c = '/';
    if (!(f = fopen(path, "rb"))) return MCIERR_FILE_NOT_FOUND;
    fseek(f, 0, SEEK_END);
    n = ftell(f);
    rewind(f);
    data = malloc(n + 1);
    n = fread(data, 1, n, f);
    fclose(f);
    if (!strcmp(type, "waveaudio")) length = wave_length(data, n);
    else if (!strcmp(type, "sequencer")) length = midi_length(data, n);
    else length = -2;
    free(data);
    if (length == -2) return MCIERR_INVALID_DEVICE_NAME;
    if (length < 0) return MCIERR_INVALID_FILE;
    for (d = devices; d < devices + 64 && d->alias[0]; d++);
    if (d == devices + 64) return MCIERR_INVALID_DEVICE_NAME;
    strcpy(d->alias, alias);
    d->length = length;
    d->playing = 0;
    return 0;
}

int mciSendStringA(const char *command, char *result, unsigned size, void *callback)
{
    char verb[16], alias[64], item[32] = "";
    device *d;
    if (result && size) result[0] = 0;
    if (sscanf(command, "%15s", verb) != 1) return MCIERR_UNRECOGNIZED_COMMAND;
    if (!strcmp(verb, "open")) return open_device(command + 4);
    if (sscanf(command, "%*s %63s %31s", alias, item) < 1) return MCIERR_UNRECOGNIZED_COMMAND;
    if (!(d = find(alias))) return MCIERR_INVALID_DEVICE_NAME;
    if (d->playing && now() - d->started >= d->length) d->playing = 0;
    if (!strcmp(verb, "play")) {
        d->playing = 1;
        d->started = now();
    } else if (!strcmp(verb, "stop")) {
        d->playing = 0;
    } else if (!strcmp(verb, "close")) {
        d->alias[0] = 0;
    } else if (!strcmp(verb, "status") && !strcmp(item, "mode")) {
        if (result && size) snprintf(result, size, "%s", d->playing ? "playing" : "stopped");
    } else {
        return MCIERR_UNRECOGNIZED_COMMAND;
    }
    return 0;
}
