/* Stand-in for user32.dll's FindWindowA, as modWindProc.IsItRunning calls it to wait for the
 * download utility. Built as libuser32.so beside the program. There are no Windows windows here,
 * so it looks for the running process instead: it returns the process id of a program whose file
 * name (without folder or extension) starts with the window name asked for, such as posdl.exe or
 * posdlpc.exe for "posdl", and 0 when none runs. The class name is not used.
 * Under Mono, Shell returns as soon as the new process is forked, before it has become the
 * program it starts; a child of the caller still in that state (a copy of the caller, or between
 * that and the new program) is waited for first. */
#include <dirent.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <unistd.h>

static size_t ReadFile(const char *path, char *buf, size_t size)
{
    FILE *f = fopen(path, "rb");
    size_t len = 0;
    if (f != NULL) {
        len = fread(buf, 1, size - 1, f);
        fclose(f);
    }
    buf[len] = 0;
    return len;
}

static int Named(const char *arg, const char *who)
{
    const char *base = arg, *p;
    for (p = arg; *p; p++)
        if (*p == '/' || *p == '\\')
            base = p + 1;
    return strncasecmp(base, who, strlen(who)) == 0;
}

/* Scans the processes: returns one whose program is named who, or 0. Sets *forking when a child
 * of this process still runs this process's own command line. */
static int Scan(const char *who, int *forking)
{
    DIR *proc = opendir("/proc");
    struct dirent *e;
    char self[4096], cmd[4096], path[64], stat[512];
    size_t selfLen, len;
    int found = 0, me = getpid();

    *forking = 0;
    if (proc == NULL)
        return 0;
    snprintf(path, sizeof path, "/proc/%d/cmdline", me);
    selfLen = ReadFile(path, self, sizeof self);
    while (!found && (e = readdir(proc)) != NULL) {
        int pid = atoi(e->d_name), ppid = 0;
        char state = 0, *close;
        if (pid <= 0 || pid == me)
            continue;
        snprintf(path, sizeof path, "/proc/%d/cmdline", pid);
        len = ReadFile(path, cmd, sizeof cmd);
        /* the program itself, or the program a runtime such as mono was started with */
        if (len > 0 && (Named(cmd, who) || (strlen(cmd) + 1 < len && Named(cmd + strlen(cmd) + 1, who)))) {
            found = pid;
            break;
        }
        snprintf(path, sizeof path, "/proc/%d/stat", pid);
        ReadFile(path, stat, sizeof stat);
        close = strrchr(stat, ')');
        if (close != NULL)
            sscanf(close + 2, "%c %d", &state, &ppid);
        /* a child still a copy of this process, or between that and its new program */
        if (ppid == me && state != 'Z' && (len == 0 || (len == selfLen && memcmp(cmd, self, len) == 0)))
            *forking = 1;
    }
    closedir(proc);
    return found;
}

int FindWindowA(const char *lpClassName, const char *lpWindowName)
{
    int forking, found, tries;
    (void)lpClassName;
    if (lpWindowName == NULL || *lpWindowName == 0)
        return 0;
    found = Scan(lpWindowName, &forking);
    for (tries = 0; !found && forking && tries < 500; tries++) {
        usleep(10000);
        found = Scan(lpWindowName, &forking);
    }
    return found;
}
