/* Stand-in for user32.dll's FindWindowA, as modWindProc.IsItRunning calls it to wait for the
 * download utility. Built as libuser32.so beside the program. A window of the utility only
 * appears some time after Shell returns here, so this looks for the running process instead:
 * it returns the process id of a program whose file name (without folder or extension) starts
 * with the window name asked for, such as posdl.exe or posdlpc.exe for "posdl", and 0 when none
 * runs. The class name is not used. */
#include <dirent.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <unistd.h>

static int named(const char *arg, const char *who)
{
    const char *base = arg, *p;
    size_t n = strlen(who);
    for (p = arg; *p; p++)
        if (*p == '/' || *p == '\\')
            base = p + 1;
    return n > 0 && strncasecmp(base, who, n) == 0;
}

int FindWindowA(const char *lpClassName, const char *lpWindowName)
{
    DIR *proc;
    struct dirent *e;
    int found = 0;
    (void)lpClassName;
    if (lpWindowName == NULL || *lpWindowName == 0)
        return 0;
    proc = opendir("/proc");
    if (proc == NULL)
        return 0;
    while (!found && (e = readdir(proc)) != NULL) {
        char path[64], cmd[4096];
        FILE *f;
        size_t len;
        int pid = atoi(e->d_name);
        if (pid <= 0 || pid == getpid())
            continue;
        snprintf(path, sizeof path, "/proc/%d/cmdline", pid);
        f = fopen(path, "rb");
        if (f == NULL)
            continue;
        len = fread(cmd, 1, sizeof cmd - 1, f);
        fclose(f);
        cmd[len] = 0;
        /* the program itself, or the program a runtime such as mono was started with */
        if (len > 0 && (named(cmd, lpWindowName) || (strlen(cmd) + 1 < len && named(cmd + strlen(cmd) + 1, lpWindowName))))
            found = pid;
    }
    closedir(proc);
    return found;
}
