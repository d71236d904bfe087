/* Stand-in for Winamp (a host program that is not on this machine): its player state, kept in
   one folder, $DPC_WINAMP_DIR (default /tmp/dpc-winamp), so that the winamp command and the
   user32 stand-in loaded by the program share it:
     state     key=value lines: pid (of the process standing for Winamp's window), status
               (0 stopped, 1 playing, 3 paused), index (current track, from 0), position (ms),
               time (wall clock in ms when position was last brought up to date), volume
               (0-255), panning (-127..127)
     playlist  one file path per line
   While playing, the position advances with the wall clock and moves on to the next track at
   the end of a track; a track lasts its file size in bytes * 8 / 128000 seconds (at least 1 s). */
#define _GNU_SOURCE
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <fcntl.h>
#include <unistd.h>
#include <time.h>
#include <sys/file.h>
#include <sys/stat.h>
#include "winamp_state.h"

static char *wa_path(const char *name)
{
    static char p[4096];
    const char *dir = getenv("DPC_WINAMP_DIR");
    snprintf(p, sizeof p, "%s/%s", dir && *dir ? dir : "/tmp/dpc-winamp", name);
    return p;
}

static long long wa_now(void)
{
    struct timespec t;
    clock_gettime(CLOCK_REALTIME, &t);
    return t.tv_sec * 1000LL + t.tv_nsec / 1000000;
}

void wa_add(struct wa *w, const char *path)
{
    w->list = realloc(w->list, (w->count + 1) * sizeof *w->list);
    w->list[w->count++] = strdup(path);
}

long long wa_length(struct wa *w, int i)
{
    struct stat s;
    long long ms = stat(w->list[i], &s) ? 0 : (long long)s.st_size / 16; /* bytes * 8000 / 128000 */
    return ms < 1000 ? 1000 : ms;
}

int wa_running(struct wa *w)
{
    char p[64], s[512] = "";
    FILE *f;
    if (w->pid <= 0) return 0;
    snprintf(p, sizeof p, "/proc/%d/stat", w->pid);
    if (!(f = fopen(p, "r"))) return 0;
    s[fread(s, 1, sizeof s - 1, f)] = 0;
    fclose(f);
    char *c = strstr(s, "(winamp) "); /* "pid (comm) state ...": not a zombie, not a reused pid */
    return c && c[9] != 'Z';
}

int wa_open(struct wa *w)
{
    char line[4096], key[32];
    long long v, since = 0;
    FILE *f;
    memset(w, 0, sizeof *w);
    w->volume = 255;
    mkdir(wa_path(""), 0755);
    if ((w->fd = open(wa_path("state"), O_RDWR | O_CREAT, 0644)) < 0) return -1;
    flock(w->fd, LOCK_EX);
    if ((f = fdopen(dup(w->fd), "r"))) {
        while (fgets(line, sizeof line, f))
            if (sscanf(line, "%31[^=]=%lld", key, &v) == 2) {
                if (!strcmp(key, "pid")) w->pid = v;
                else if (!strcmp(key, "status")) w->status = v;
                else if (!strcmp(key, "index")) w->index = v;
                else if (!strcmp(key, "position")) w->position = v;
                else if (!strcmp(key, "time")) since = v;
                else if (!strcmp(key, "volume")) w->volume = v;
                else if (!strcmp(key, "panning")) w->panning = v;
            }
        fclose(f);
    }
    if ((f = fopen(wa_path("playlist"), "r"))) {
        while (fgets(line, sizeof line, f)) {
            line[strcspn(line, "\n")] = 0;
            if (*line) wa_add(w, line);
        }
        fclose(f);
    }
    if (w->index >= w->count) w->index = w->count ? w->count - 1 : 0;
    if (w->status == WA_PLAYING && since) w->position += wa_now() - since;
    while (w->count && w->position >= wa_length(w, w->index)) {
        w->position -= wa_length(w, w->index);
        if (++w->index >= w->count) { /* end of the playlist: stop on its last track */
            w->index = w->count - 1;
            w->status = WA_STOPPED;
        }
    }
    if (w->status == WA_STOPPED) w->position = 0;
    return 0;
}

void wa_close(struct wa *w, int playlist)
{
    char text[512];
    int i, n;
    if (playlist) {
        char tmp[4096];
        FILE *f;
        strcpy(tmp, wa_path("playlist.new"));
        if ((f = fopen(tmp, "w"))) {
            for (i = 0; i < w->count; i++) fprintf(f, "%s\n", w->list[i]);
            fclose(f);
            rename(tmp, wa_path("playlist"));
        }
    }
    n = snprintf(text, sizeof text, "pid=%d\nstatus=%d\nindex=%d\nposition=%lld\ntime=%lld\nvolume=%d\npanning=%d\n",
                 w->pid, w->status, w->index, w->position, wa_now(), w->volume, w->panning);
    if (ftruncate(w->fd, 0) || pwrite(w->fd, text, n, 0) != n) perror("winamp state");
    close(w->fd);
    for (i = 0; i < w->count; i++) free(w->list[i]);
    free(w->list);
}
