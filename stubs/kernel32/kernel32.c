/* Stand-in for the ten kernel32.dll functions that AVC.vb declares, for running under Mono on
 * Linux. Built as libkernel32.so beside the exe, where Mono finds it for "kernel32" and
 * "kernel32.dll". Handles are small integers into one table, so a pipe end, a process and a
 * snapshot never share a value. */
#define _GNU_SOURCE
#include <dirent.h>
#include <fcntl.h>
#include <signal.h>
#include <spawn.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <sys/wait.h>
#include <unistd.h>

extern char **environ;

/* The layouts that AVC.vb declares. */
typedef struct { int32_t nLength, lpSecurityDescriptor, bInheritHandle; } SECURITY_ATTRIBUTES;
typedef struct {
    int32_t cb, lpReserved, lpDesktop, lpTitle, dwX, dwY, dwXSize, dwYSize;
    int32_t dwXCountChars, dwYCountChars, dwFillAttribute, dwFlags;
    int16_t wShowWindow, cbReserved2;
    int32_t lpReserved2, hStdInput, hStdOutput, hStdError;
} STARTUPINFO;
typedef struct { int32_t hProcess, hThread, dwProcessID, dwThreadID; } PROCESS_INFORMATION;
typedef struct {
    int32_t dwSize, cntUsage, th32ProcessID, th32DefaultHeapID, th32ModuleID, cntThreads;
    int32_t th32ParentProcessID, pcPriClassBase, dwFlags;
    char szExeFile[260];
} PROCESSENTRY32;

enum kind { FREE, FD, PROCESS, THREAD, SNAPSHOT };
typedef struct {
    enum kind kind;
    int fd;                  /* FD */
    pid_t pid;               /* PROCESS */
    int started;             /* PROCESS: started by CreateProcessA, so CloseHandle waits for it */
    PROCESSENTRY32 *entries; /* SNAPSHOT */
    int count, next;
} handle;

#define MAX_HANDLES 256
#define FIRST_HANDLE 4
static handle table[MAX_HANDLES];

static int new_handle(enum kind kind) {
    for (int i = 0; i < MAX_HANDLES; i++)
        if (table[i].kind == FREE) {
            memset(&table[i], 0, sizeof table[i]);
            table[i].kind = kind;
            return i + FIRST_HANDLE;
        }
    return 0;
}

static handle *get(int h, enum kind kind) {
    int i = h - FIRST_HANDLE;
    if (i < 0 || i >= MAX_HANDLES || table[i].kind == FREE) return NULL;
    if (kind != FREE && table[i].kind != kind) return NULL;
    return &table[i];
}

static void posix_path(char *s) {
    for (; *s; s++) if (*s == '\\') *s = '/';
}

int GetShortPathNameA(const char *longPath, char *shortPath, int size) {
    struct stat st;
    char *path = strdup(longPath);
    posix_path(path);
    int len = stat(path, &st) == 0 ? (int)strlen(path) : 0;
    if (len > 0 && len < size) memcpy(shortPath, path, len + 1);
    else if (len > 0) len++; /* too small a buffer: the size needed */
    free(path);
    return len;
}

int CreatePipe(int *readHandle, int *writeHandle, SECURITY_ATTRIBUTES *attributes, int size) {
    int fds[2];
    (void)attributes; (void)size;
    if (pipe2(fds, O_CLOEXEC) != 0) return 0;
    *readHandle = new_handle(FD);
    *writeHandle = new_handle(FD);
    get(*readHandle, FD)->fd = fds[0];
    get(*writeHandle, FD)->fd = fds[1];
    return 1;
}

/* Splits a command line the Windows way: spaces separate, double quotes group. A backslash is
 * read as a slash. */
static char **split_command_line(const char *line) {
    size_t n = strlen(line);
    char **argv = calloc(n / 2 + 2, sizeof *argv);
    char *out = malloc(n + 1);
    int argc = 0, quoted = 0, in_arg = 0;
    for (const char *p = line;; p++) {
        if (*p == '\0' || ((*p == ' ' || *p == '\t') && !quoted)) {
            if (in_arg) { *out++ = '\0'; in_arg = 0; }
            if (*p == '\0') break;
            continue;
        }
        if (!in_arg) { argv[argc++] = out; in_arg = 1; }
        if (*p == '"') quoted = !quoted;
        else *out++ = *p == '\\' ? '/' : *p;
    }
    argv[argc] = NULL;
    return argv;
}

int CreateProcessA(int applicationName, const char *commandLine, SECURITY_ATTRIBUTES *processAttributes,
                   SECURITY_ATTRIBUTES *threadAttributes, int inheritHandles, int creationFlags,
                   int environment, int currentDirectory, STARTUPINFO *startInfo,
                   PROCESS_INFORMATION *processInfo) {
    (void)applicationName; (void)processAttributes; (void)threadAttributes; (void)inheritHandles;
    (void)creationFlags; (void)environment; (void)currentDirectory;
    char **argv = split_command_line(commandLine);
    handle *out = get(startInfo->hStdOutput, FD), *err = get(startInfo->hStdError, FD);
    posix_spawn_file_actions_t actions;
    posix_spawnattr_t attributes;
    pid_t pid;
    posix_spawn_file_actions_init(&actions);
    posix_spawn_file_actions_addopen(&actions, 0, "/dev/null", O_RDONLY, 0);
    if (out) posix_spawn_file_actions_adddup2(&actions, out->fd, 1);
    if (err) posix_spawn_file_actions_adddup2(&actions, err->fd, 2);
    posix_spawnattr_init(&attributes);
    posix_spawnattr_setflags(&attributes, POSIX_SPAWN_SETPGROUP);
    posix_spawnattr_setpgroup(&attributes, 0);
    int failed = argv[0] == NULL || posix_spawnp(&pid, argv[0], &actions, &attributes, argv, environ) != 0;
    posix_spawn_file_actions_destroy(&actions);
    posix_spawnattr_destroy(&attributes);
    free(argv[0]);
    free(argv);
    if (failed) return 0;
    processInfo->hProcess = new_handle(PROCESS);
    processInfo->hThread = new_handle(THREAD);
    get(processInfo->hProcess, PROCESS)->pid = pid;
    get(processInfo->hProcess, PROCESS)->started = 1;
    processInfo->dwProcessID = pid;
    processInfo->dwThreadID = pid;
    return 1;
}

int ReadFile(int file, char *buffer, int count, int *read_count, int overlapped) {
    handle *h = get(file, FD);
    (void)overlapped;
    *read_count = 0;
    if (!h) return 0;
    ssize_t n = read(h->fd, buffer, count);
    if (n <= 0) return 0;
    *read_count = (int)n;
    return 1;
}

int CloseHandle(int object) {
    handle *h = get(object, FREE);
    if (!h) return 0;
    if (h->kind == FD) close(h->fd);
    if (h->kind == PROCESS) waitpid(h->pid, NULL, h->started ? 0 : WNOHANG);
    free(h->entries);
    h->kind = FREE;
    return 1;
}

int CreateToolhelp32Snapshot(int flags, int *processId) {
    (void)flags; (void)processId;
    int s = new_handle(SNAPSHOT);
    handle *h = get(s, SNAPSHOT);
    if (!h) return -1;
    DIR *proc = opendir("/proc");
    struct dirent *d;
    int capacity = 0;
    while (proc && (d = readdir(proc))) {
        char path[300], stat_line[512];
        int pid = atoi(d->d_name), ppid;
        if (pid <= 0) continue;
        snprintf(path, sizeof path, "/proc/%d/stat", pid);
        FILE *f = fopen(path, "r");
        if (!f) continue;
        char *line = fgets(stat_line, sizeof stat_line, f);
        fclose(f);
        /* "pid (name) state ppid ...": the name may hold spaces and parentheses. */
        char *open = line ? strchr(line, '(') : NULL, *close = line ? strrchr(line, ')') : NULL;
        if (!open || !close || sscanf(close + 1, " %*c %d", &ppid) != 1) continue;
        if (h->count == capacity) {
            capacity = capacity ? capacity * 2 : 64;
            h->entries = realloc(h->entries, capacity * sizeof *h->entries);
        }
        PROCESSENTRY32 *e = &h->entries[h->count++];
        memset(e, 0, sizeof *e);
        e->dwSize = sizeof *e;
        e->th32ProcessID = pid;
        e->th32ParentProcessID = ppid;
        int len = (int)(close - open - 1);
        memcpy(e->szExeFile, open + 1, len < 259 ? len : 259);
    }
    if (proc) closedir(proc);
    return s;
}

int Process32Next(int snapshot, PROCESSENTRY32 *entry) {
    handle *h = get(snapshot, SNAPSHOT);
    if (!h || h->next >= h->count) return 0;
    *entry = h->entries[h->next++];
    return 1;
}

int Process32First(int snapshot, PROCESSENTRY32 *entry) {
    handle *h = get(snapshot, SNAPSHOT);
    if (!h) return 0;
    h->next = 0;
    return Process32Next(snapshot, entry);
}

int OpenProcess(int access, int inheritHandle, int processId) {
    (void)access; (void)inheritHandle;
    if (kill(processId, 0) != 0) return 0;
    int p = new_handle(PROCESS);
    if (p) get(p, PROCESS)->pid = processId;
    return p;
}

int TerminateProcess(int process, int exitCode) {
    handle *h = get(process, PROCESS);
    (void)exitCode;
    if (!h) return 0;
    killpg(h->pid, SIGKILL); /* fails harmlessly when the process leads no group */
    return kill(h->pid, SIGKILL) == 0;
}
