/*
 * Stand-in for the Windows DLL calls that Module1.vb declares (user32's GetSystemMenu,
 * RemoveMenu, GetWindowLongA, SetWindowLongA and shell32's ShellExecuteA), so that they land
 * under Mono. The Windows window manager is a host program and is not rebuilt: the user32
 * calls do nothing and report success. ShellExecuteA hands the document to the desktop's
 * opener (xdg-open). Built by stubs/Stubs.vbproj as libuser32.so and libshell32.so.
 */
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <sys/wait.h>
#include <unistd.h>

int GetSystemMenu(int hWnd, int bRevert) { return hWnd; }

int RemoveMenu(int hMenu, int nPosition, int wFlags) { return 1; }

int GetWindowLongA(int hWnd, int nIndex) { return 0; }

int SetWindowLongA(int hWnd, int nIndex, int dwNewLong) { return 0; }

/* Returns above 32 on success and 2 (file not found) when the document is missing. */
int ShellExecuteA(int hWnd, const char *lpOperation, const char *lpFile,
                  const char *lpParameters, const char *lpDirectory, int nShowCmd)
{
    struct stat st;
    char *path;
    char *p;
    pid_t pid;

    if (lpFile == NULL) return 2;
    path = strdup(lpFile);
    for (p = path; *p; p++)
        if (*p == '\\') *p = '/';
    if (stat(path, &st) != 0) {
        free(path);
        return 2;
    }
    pid = fork();
    if (pid == 0) {
        /* The grandchild runs the opener, so nobody waits for it. */
        if (fork() == 0) {
            execlp("xdg-open", "xdg-open", path, (char *)NULL);
            _exit(127);
        }
        _exit(0);
    }
    free(path);
    if (pid < 0) return 0;
    waitpid(pid, NULL, 0);
    return 42;
}
