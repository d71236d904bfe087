/* Stand-in for Winamp (a host program that is not on this machine): the state that the winamp
   command (winamp.c) and the user32 stand-in (user32.c) share. See winamp_state.c. */
#define WA_STOPPED 0
#define WA_PLAYING 1
#define WA_PAUSED 3

struct wa {
    int fd, pid, status, index, volume, panning, count;
    long long position; /* ms into the current track */
    char **list;        /* the playlist, count paths */
};

int wa_open(struct wa *w);                 /* lock and read the state; 0 on success */
void wa_close(struct wa *w, int playlist); /* write the state (and the playlist file if asked) */
int wa_running(struct wa *w);              /* the stand-in "Winamp window" process is alive */
long long wa_length(struct wa *w, int i);  /* length of track i in ms */
void wa_add(struct wa *w, const char *path);
