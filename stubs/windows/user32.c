/* Stand-in for user32.dll (Windows), built as libuser32.so for Mono. It knows one window: Winamp's
   main window (class "Winamp v1.x"), answered from the Winamp stand-in's state (winamp_state.c)
   with Winamp's documented IPC messages. Messages to any other window (list views, progress
   bars) do nothing and return 0. */
#include <stdio.h>
#include <string.h>
#include "winamp_state.h"

#define WINAMP_HWND 1
#define WM_USER 0x400
#define WM_COMMAND 0x111

int FindWindowA(const char *className, const char *windowName)
{
    struct wa w;
    int found = 0;
    if (className && !strcmp(className, "Winamp v1.x") && !wa_open(&w)) {
        found = wa_running(&w);
        wa_close(&w, 0);
    }
    return found ? WINAMP_HWND : 0;
}

static int ipc(struct wa *w, int wParam, int id)
{
    switch (id) {
    case 0: return 0x5066; /* version 5.66 */
    case 104: return w->status;
    case 105:
        if (!w->count) return -1;
        return wParam == 0 ? (int)w->position : wParam == 1 ? (int)(wa_length(w, w->index) / 1000) : -1;
    case 106:
        if (!w->count) return -1;
        w->position = wParam < 0 ? 0 : wParam;
        return 0;
    case 121:
        if (wParam >= 0 && wParam < w->count) { w->index = wParam; w->position = 0; }
        return 0;
    case 122:
        if (wParam == -666) return w->volume;
        w->volume = wParam < 0 ? 0 : wParam > 255 ? 255 : wParam;
        return 0;
    case 123:
        if (wParam == -666) return w->panning;
        w->panning = wParam < -127 ? -127 : wParam > 127 ? 127 : wParam;
        return 0;
    case 124: return w->count;
    case 125: return w->index;
    case 126:
        if (w->status == WA_STOPPED) return 0;
        return wParam == 0 ? 44 : wParam == 1 ? 128 : 0; /* kHz, kbps */
    }
    return 0;
}

static void command(struct wa *w, int id)
{
    if (!w->count) return;
    switch (id) {
    case 40045: if (w->status == WA_STOPPED) w->position = 0; w->status = WA_PLAYING; break; /* play */
    case 40046: /* pause / resume */
        if (w->status != WA_STOPPED) w->status = w->status == WA_PLAYING ? WA_PAUSED : WA_PLAYING;
        break;
    case 40047: w->status = WA_STOPPED; w->position = 0; break;  /* stop */
    case 40048: if (w->index < w->count - 1) { w->index++; w->position = 0; } break; /* next */
    }
}

int SendMessageA(int hWnd, int msg, int wParam, int lParam)
{
    struct wa w;
    int result = 0;
    if (hWnd != WINAMP_HWND || (msg != WM_USER && msg != WM_COMMAND) || wa_open(&w)) return 0;
    if (wa_running(&w)) {
        if (msg == WM_USER) result = ipc(&w, wParam, lParam);
        else command(&w, wParam);
    }
    wa_close(&w, 0);
    return result;
}

/* The Auto (ANSI on Mono) form with pointer-sized arguments, only sent to list views. */
void *SendMessage(void *hWnd, int msg, void *wParam, void *lParam)
{
    return 0;
}

int GetWindowTextA(int hWnd, char *text, int size)
{
    struct wa w;
    int n = 0;
    char title[4096];
    if (size > 0) *text = 0;
    if (hWnd != WINAMP_HWND || size <= 0 || wa_open(&w)) return 0;
    if (wa_running(&w)) {
        if (w.count) {
            const char *name = strrchr(w.list[w.index], '/'), *dot;
            name = name ? name + 1 : w.list[w.index];
            dot = strrchr(name, '.');
            snprintf(title, sizeof title, "%d. %.*s - Winamp", w.index + 1,
                     (int)(dot && dot != name ? dot - name : strlen(name)), name);
        } else
            strcpy(title, "Winamp 5.66");
        n = snprintf(text, size, "%s", title);
        if (n > size - 1) n = size - 1;
    }
    wa_close(&w, 0);
    return n;
}
