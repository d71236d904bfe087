/* Stand-in for the Winamp program (a host program that is not on this machine). It takes
   Winamp's command line and writes into the shared state (winamp_state.c):
     winamp                    start Winamp (if it is not running) and return at once
     winamp /ADD file...       start it if needed and append the files to the playlist
     winamp file...            start it if needed, replace the playlist with the files, play
     winamp /CLOSE             close it
   "Running" means a background process standing for Winamp's window, whose pid is kept in the
   state, is alive. */
#define _GNU_SOURCE
#include <signal.h>
#include <stdlib.h>
#include <strings.h>
#include <fcntl.h>
#include <unistd.h>
#include "winamp_state.h"

int main(int argc, char **argv)
{
    struct wa w;
    int i = 1, add = argc > 1 && !strcasecmp(argv[1], "/ADD");
    if (wa_open(&w)) return 1;
    if (argc > 1 && !strcasecmp(argv[1], "/CLOSE")) {
        if (wa_running(&w)) kill(w.pid, SIGTERM);
        w.pid = 0;
        w.status = WA_STOPPED;
        wa_close(&w, 0);
        return 0;
    }
    if (!wa_running(&w)) {
        int pid = fork();
        if (pid == 0) { /* Winamp's window: sleeps until closed */
            int null = open("/dev/null", O_RDWR);
            dup2(null, 0), dup2(null, 1), dup2(null, 2);
            closefrom(3);
            setsid();
            for (;;) pause();
        }
        w.pid = pid;
        w.status = WA_STOPPED;
    }
    if (add) i = 2;
    else while (argc > 1 && w.count) free(w.list[--w.count]);
    for (; i < argc; i++) wa_add(&w, argv[i]);
    if (!add && argc > 1) { w.index = 0; w.position = 0; w.status = WA_PLAYING; }
    wa_close(&w, argc > 1);
    return 0;
}
