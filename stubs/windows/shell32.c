/* Stand-in for shell32.dll (Windows), built as libshell32.so for Mono. ShellExecuteEx with the
   "properties" verb would show a file's properties dialog; here it writes "<verb>\t<file>" to the
   log file $DPC_SHELL_LOG (default /tmp/dpc-shell32.log) and succeeds when the file exists.
   Other verbs do nothing and fail. */
#include <stdio.h>
#include <stdlib.h>
#include <strings.h>
#include <unistd.h>

struct shellexecuteinfo { /* the program's SHELLEXECUTEINFO class; strings marshalled as char* */
    int cbSize, fMask;
    void *hwnd;
    const char *lpVerb, *lpFile, *lpParameters, *lpDirectory;
    int nShow, hInstApp, lpIDList;
    const char *lpClass;
    int hkeyClass, dwHotKey, hIcon, hProcess;
};

int ShellExecuteEx(struct shellexecuteinfo *info)
{
    const char *log = getenv("DPC_SHELL_LOG");
    FILE *f;
    if (!info->lpVerb || !info->lpFile || strcasecmp(info->lpVerb, "properties")) return 0;
    if ((f = fopen(log && *log ? log : "/tmp/dpc-shell32.log", "a"))) {
        fprintf(f, "%s\t%s\n", info->lpVerb, info->lpFile);
        fclose(f);
    }
    return access(info->lpFile, F_OK) == 0;
}
