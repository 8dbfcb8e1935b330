/*
 * kernel32.c - a Linux stand-in for the few Windows API calls that DalreTix makes to
 * kernel32 (pipes, starting and watching a console program, copying a file with progress).
 * This is NOT the Windows API: it does only what DalreTix needs, with POSIX calls, and is
 * built as libkernel32.so so that Mono finds it for `Lib "kernel32"`.
 *
 * Handles are 32-bit ints. A pipe handle is the file descriptor itself (always >= 3).
 * Process and thread handles come from a table: process handle = HANDLE_BASE + 2*slot,
 * thread handle = HANDLE_BASE + 2*slot + 1, well above any fd, so CloseHandle can tell
 * them apart. libuser32.so reaches the same table through the two dalretix_* helpers.
 * Paths and command lines have every "\" turned into "/" before use.
 */
#define _GNU_SOURCE
#include <errno.h>
#include <fcntl.h>
#include <limits.h>
#include <pthread.h>
#include <signal.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/resource.h>
#include <sys/stat.h>
#include <sys/syscall.h>
#include <sys/wait.h>
#include <time.h>
#include <unistd.h>

extern char **environ;

#define HANDLE_BASE 0x10000
#define WAIT_OBJECT_0 0
#define WAIT_TIMEOUT 258
#define WAIT_FAILED (-1)
#define PIPE_NOWAIT 1
#define STARTF_USESTDHANDLES 0x100
#define MAXIMUM_SUSPEND_COUNT 127
#define PROGRESS_CANCEL 1
#define PROGRESS_STOP 2
#define PROGRESS_QUIET 3
#define COPY_FILE_FAIL_IF_EXISTS 1
#define COPY_CHUNK 65536
#ifndef CLOSE_RANGE_CLOEXEC
#define CLOSE_RANGE_CLOEXEC (1U << 2)
#endif

typedef struct {
    int32_t cb, lpReserved, lpDesktop, lpTitle, dwX, dwY, dwXSize, dwYSize;
    int32_t dwXCountChars, dwYCountChars, dwFillAttribute, dwFlags;
    int16_t wShowWindow, cbReserved2;
    int32_t lpReserved2, hStdInput, hStdOutput, hStdError;
} STARTUPINFO;

typedef struct {
    int32_t hProcess, hThread, dwProcessId, dwThreadId;
} PROCESS_INFORMATION;

typedef int32_t (*COPY_PROGRESS)(int64_t total, int64_t done, int64_t stream_size,
                                 int64_t stream_done, int32_t stream, int32_t reason,
                                 int32_t hsrc, int32_t hdst, int32_t data);

/* One started program. The slot lives until both handles are closed and it has ended. */
struct proc {
    int used;
    pid_t pid;
    int ended;          /* known to have ended (reaped by us, or ECHILD) */
    int suspend;        /* SuspendThread count */
    int proc_open;      /* process handle not yet closed */
    int thread_open;    /* thread handle not yet closed */
    unsigned long seq;  /* start order, newest wins in dalretix_find_started */
    char *program;      /* first token of the command line, "\" mapped to "/" */
};

static struct proc *procs;
static int nprocs;
static unsigned long next_seq;
static pthread_mutex_t lock = PTHREAD_MUTEX_INITIALIZER;

static char *dup_mapped(const char *s)
{
    char *d = strdup(s), *p;
    if (d)
        for (p = d; *p; p++)
            if (*p == '\\')
                *p = '/';
    return d;
}

/* Lock held. Returns 1 while p's program runs; remembers the end once seen. */
static int still_running(struct proc *p)
{
    int status;
    pid_t r;
    if (p->ended)
        return 0;
    do
        r = waitpid(p->pid, &status, WNOHANG);
    while (r < 0 && errno == EINTR);
    if (r == 0)
        return 1;
    p->ended = 1; /* reaped now, or ECHILD: someone else (Mono) reaped it */
    return 0;
}

static void free_slot(struct proc *p)
{
    free(p->program);
    memset(p, 0, sizeof *p);
}

/* Lock held. A free slot index, or -1. Drops slots whose handles are closed and that ended. */
static int alloc_slot(void)
{
    int i;
    struct proc *n;
    for (i = 0; i < nprocs; i++)
        if (procs[i].used && procs[i].pid > 0 && !procs[i].proc_open &&
            !procs[i].thread_open && !still_running(&procs[i]))
            free_slot(&procs[i]);
    for (i = 0; i < nprocs; i++)
        if (!procs[i].used)
            return i;
    if (nprocs >= (INT32_MAX - HANDLE_BASE) / 2 - 16)
        return -1;
    n = realloc(procs, (nprocs + 16) * sizeof *n);
    if (!n)
        return -1;
    memset(n + nprocs, 0, 16 * sizeof *n);
    procs = n;
    i = nprocs;
    nprocs += 16;
    return i;
}

/* Lock held. The slot for an open handle of the wanted kind (0 process, 1 thread, -1 either). */
static struct proc *lookup(int h, int kind)
{
    struct proc *p;
    int i, is_thread;
    if (h < HANDLE_BASE)
        return NULL;
    i = (h - HANDLE_BASE) / 2;
    is_thread = (h - HANDLE_BASE) % 2;
    if (i >= nprocs || !procs[i].used || (kind >= 0 && kind != is_thread))
        return NULL;
    p = &procs[i];
    if (is_thread ? !p->thread_open : !p->proc_open)
        return NULL;
    return p;
}

int CreatePipe(int32_t *phRead, int32_t *phWrite, void *attributes, int32_t size)
{
    int fds[2], i;
    (void)attributes;
    (void)size;
    if (!phRead || !phWrite || pipe2(fds, O_CLOEXEC) != 0)
        return 0;
    for (i = 0; i < 2; i++)
        if (fds[i] < 3) { /* keep 0..2 out of the handle space */
            int moved = fcntl(fds[i], F_DUPFD_CLOEXEC, 3);
            close(fds[i]);
            fds[i] = moved;
        }
    if (fds[0] < 0 || fds[1] < 0 || fds[0] >= HANDLE_BASE || fds[1] >= HANDLE_BASE) {
        if (fds[0] >= 0) close(fds[0]);
        if (fds[1] >= 0) close(fds[1]);
        return 0;
    }
    *phRead = fds[0];
    *phWrite = fds[1];
    return 1;
}

int SetNamedPipeHandleState(int32_t h, int32_t *lpMode, int32_t *maxCount, int32_t *timeout)
{
    int fl;
    (void)maxCount;
    (void)timeout;
    if (h < 3 || h >= HANDLE_BASE || (fl = fcntl(h, F_GETFL)) < 0)
        return 0;
    if (lpMode) {
        fl = (*lpMode & PIPE_NOWAIT) ? (fl | O_NONBLOCK) : (fl & ~O_NONBLOCK);
        if (fcntl(h, F_SETFL, fl) < 0)
            return 0;
    }
    return 1;
}

/* Windows console tools end their lines with CR LF where Linux ones write LF, so ReadFile
 * hands on a LF not after a CR as CR LF: a read takes at most half the room, which leaves
 * space for that. */
/* Turns each LF of s[0..len) not after a CR into CR LF, in place; the new length. */
static int crlf(char *s, int len)
{
    int i, j, lf = 0;
    for (i = 0; i < len; i++)
        if (s[i] == '\n' && (i == 0 || s[i - 1] != '\r'))
            lf++;
    for (i = len - 1, j = len + lf - 1; j > i; i--) {
        s[j--] = s[i];
        if (s[i] == '\n' && (i == 0 || s[i - 1] != '\r'))
            s[j--] = '\r';
    }
    return len + lf;
}

int ReadFile(int32_t h, char *buffer, int32_t n, int32_t *nread, void *overlapped)
{
    ssize_t r;
    (void)overlapped;
    if (nread)
        *nread = 0;
    if (h < 3 || h >= HANDLE_BASE || !buffer || n < 0)
        return 0;
    do
        r = read(h, buffer, (size_t)n / 2);
    while (r < 0 && errno == EINTR);
    if (r <= 0)
        return 0;
    r = crlf(buffer, (int)r);
    if (nread)
        *nread = (int32_t)r;
    return 1;
}

int CloseHandle(int32_t h)
{
    struct proc *p;
    if (h < HANDLE_BASE)
        return h >= 3 && close(h) == 0;
    pthread_mutex_lock(&lock);
    p = lookup(h, -1);
    if (p) {
        if ((h - HANDLE_BASE) % 2)
            p->thread_open = 0;
        else
            p->proc_open = 0;
        if (!p->proc_open && !p->thread_open && !still_running(p))
            free_slot(p);
    }
    pthread_mutex_unlock(&lock);
    return p != NULL;
}

/* Splits a command line as Windows does: blanks separate, double quotes group and are
 * removed, "" is an empty argument. Returns a NULL-terminated argv in one allocation. */
static char **split_cmdline(const char *s)
{
    size_t len = strlen(s), ptrs = len / 2 + 2;
    char **argv = malloc(ptrs * sizeof(char *) + 2 * len + 2);
    char *o;
    int n = 0, quoted;
    if (!argv)
        return NULL;
    o = (char *)(argv + ptrs);
    for (;;) {
        while (*s == ' ' || *s == '\t')
            s++;
        if (!*s)
            break;
        argv[n++] = o;
        for (quoted = 0; *s && (quoted || (*s != ' ' && *s != '\t')); s++)
            if (*s == '"')
                quoted = !quoted;
            else
                *o++ = *s;
        *o++ = '\0';
    }
    argv[n] = NULL;
    return argv;
}

static char *join(const char *dir, const char *name)
{
    char *r;
    return asprintf(&r, "%s/%s", dir, name) < 0 ? NULL : r;
}

/* The absolute path of the program to run: relative paths against the current directory,
 * a bare name searched on PATH. NULL when there is none. */
static char *resolve_program(const char *prog)
{
    char cwd[PATH_MAX], *path, *dir, *save, *cand;
    struct stat st;
    if (!*prog)
        return NULL;
    if (prog[0] == '/')
        return strdup(prog);
    if (!getcwd(cwd, sizeof cwd))
        return NULL;
    if (strchr(prog, '/'))
        return join(cwd, prog);
    path = strdup(getenv("PATH") ? getenv("PATH") : "/usr/local/bin:/usr/bin:/bin");
    if (!path)
        return NULL;
    for (dir = strtok_r(path, ":", &save); dir; dir = strtok_r(NULL, ":", &save)) {
        char *abs = dir[0] == '/' ? strdup(dir) : join(cwd, dir);
        cand = abs ? join(abs, prog) : NULL;
        free(abs);
        if (cand && stat(cand, &st) == 0 && S_ISREG(st.st_mode) && access(cand, X_OK) == 0) {
            free(path);
            return cand;
        }
        free(cand);
    }
    free(path);
    return NULL;
}

static int nice_for(int flags)
{
    if (flags & 0x100) return -20; /* REALTIME_PRIORITY_CLASS */
    if (flags & 0x80) return -10;  /* HIGH_PRIORITY_CLASS */
    if (flags & 0x8000) return -5; /* ABOVE_NORMAL_PRIORITY_CLASS */
    if (flags & 0x20) return 0;    /* NORMAL_PRIORITY_CLASS */
    if (flags & 0x4000) return 10; /* BELOW_NORMAL_PRIORITY_CLASS */
    if (flags & 0x40) return 19;   /* IDLE_PRIORITY_CLASS */
    return INT_MIN;                /* none: inherit */
}

/* Between fork and exec: async-signal-safe calls only. Never returns. */
static void child(const char *path, char **argv, char **envp, const char *dir, const int *stdh,
                  int nice_value, int errfd, long maxfd)
{
    struct sigaction sa, old;
    sigset_t none;
    int i, err, devnull = -1, tmp[3];

    memset(&sa, 0, sizeof sa);
    sa.sa_handler = SIG_DFL;
    for (i = 1; i < NSIG; i++) /* no Mono handler may run here; SIGPIPE back to default */
        if (sigaction(i, NULL, &old) == 0 &&
            (i == SIGPIPE || (old.sa_handler != SIG_DFL && old.sa_handler != SIG_IGN)))
            sigaction(i, &sa, NULL);
    if (stdh) {
        /* Handle 0 or a bad handle gives the child /dev/null, as Windows gives it none. */
        for (i = 0; i < 3; i++) {
            tmp[i] = stdh[i] > 0 ? fcntl(stdh[i], F_DUPFD_CLOEXEC, 3) : -1;
            if (tmp[i] < 0) {
                if (devnull < 0 && (devnull = open("/dev/null", O_RDWR | O_CLOEXEC)) >= 0 &&
                    devnull < 3)
                    devnull = fcntl(devnull, F_DUPFD_CLOEXEC, 3);
                tmp[i] = devnull;
            }
        }
        for (i = 0; i < 3; i++)
            if (tmp[i] >= 0)
                dup2(tmp[i], i);
    }
    /* Every fd above 2 closes at exec; the error pipe already does, and must stay open. */
#ifdef SYS_close_range
    if (syscall(SYS_close_range, 3U, ~0U, CLOSE_RANGE_CLOEXEC) != 0)
#endif
        for (i = 3; i < maxfd; i++)
            if (i != errfd)
                close(i);
    if (dir && chdir(dir) != 0)
        goto fail;
    if (nice_value != INT_MIN)
        setpriority(PRIO_PROCESS, 0, nice_value); /* no privilege for < 0: keep inherited */
    sigemptyset(&none);
    sigprocmask(SIG_SETMASK, &none, NULL);
    execve(path, argv, envp);
fail:
    err = errno;
    while (write(errfd, &err, sizeof err) < 0 && errno == EINTR)
        ;
    _exit(127);
}

int CreateProcessA(const char *appName, char *cmdLine, int32_t *procAttr, int32_t threadAttr,
                   int32_t inherit, int32_t flags, int32_t *env, const char *curDir,
                   STARTUPINFO *si, PROCESS_INFORMATION *pi)
{
    char *line = NULL, *app = NULL, *path = NULL, *dir = NULL, **argv = NULL, **envp = NULL;
    int slot = -1, errpipe[2] = {-1, -1}, stdh[3], cerr = 0, ok = 0, bad = 1, i, n;
    long maxfd = sysconf(_SC_OPEN_MAX);
    sigset_t all, old;
    ssize_t r;
    pid_t pid;
    (void)procAttr;
    (void)threadAttr;
    (void)inherit;
    (void)env; /* the child inherits this environment, but for TERM: a Windows console has
                  none, and without it the tools write no terminal control codes to the log */

    line = dup_mapped(cmdLine ? cmdLine : "");
    app = appName ? dup_mapped(appName) : NULL;
    dir = curDir ? dup_mapped(curDir) : NULL;
    if (!line || (appName && !app) || (curDir && !dir) || !pi)
        goto out;
    argv = split_cmdline(line);
    if (!argv)
        goto out;
    if (!argv[0] && app) { /* no command line: the program alone */
        argv[0] = app;
        argv[1] = NULL;
    }
    if (!argv[0] || !(path = resolve_program(app ? app : argv[0])))
        goto out;
    if (si && (si->dwFlags & STARTF_USESTDHANDLES)) {
        stdh[0] = si->hStdInput;
        stdh[1] = si->hStdOutput;
        stdh[2] = si->hStdError;
    }
    if (maxfd < 0 || maxfd > 65536)
        maxfd = 65536;
    for (n = 0; environ[n]; n++)
        ;
    if (!(envp = calloc((size_t)n + 1, sizeof *envp)))
        goto out;
    for (i = n = 0; environ[i]; i++)
        if (strncmp(environ[i], "TERM=", 5) != 0)
            envp[n++] = environ[i];

    pthread_mutex_lock(&lock);
    slot = alloc_slot();
    if (slot >= 0) {
        procs[slot].used = 1;
        procs[slot].program = strdup(argv[0]);
        bad = !procs[slot].program;
    }
    pthread_mutex_unlock(&lock);
    if (bad || pipe2(errpipe, O_CLOEXEC) != 0)
        goto out;

    sigfillset(&all);
    pthread_sigmask(SIG_BLOCK, &all, &old);
    pid = fork();
    if (pid == 0)
        child(path, argv, envp, dir, (si && (si->dwFlags & STARTF_USESTDHANDLES)) ? stdh : NULL,
              nice_for(flags), errpipe[1], maxfd);
    pthread_sigmask(SIG_SETMASK, &old, NULL);
    close(errpipe[1]);
    if (pid < 0)
        goto out;
    do /* the pipe closes at a successful exec, or carries errno */
        r = read(errpipe[0], &cerr, sizeof cerr);
    while (r < 0 && errno == EINTR);
    if (r == sizeof cerr) {
        while (waitpid(pid, NULL, 0) < 0 && errno == EINTR)
            ;
        goto out;
    }

    pthread_mutex_lock(&lock);
    procs[slot].pid = pid;
    procs[slot].proc_open = procs[slot].thread_open = 1;
    procs[slot].seq = ++next_seq;
    pthread_mutex_unlock(&lock);
    pi->hProcess = HANDLE_BASE + 2 * slot;
    pi->hThread = HANDLE_BASE + 2 * slot + 1;
    pi->dwProcessId = pi->dwThreadId = pid;
    ok = 1;
out:
    if (errpipe[0] >= 0)
        close(errpipe[0]);
    if (!ok && slot >= 0) {
        pthread_mutex_lock(&lock);
        free_slot(&procs[slot]);
        pthread_mutex_unlock(&lock);
    }
    free(line);
    free(app);
    free(dir);
    free(path);
    free(argv);
    free(envp);
    if (cerr)
        errno = cerr;
    return ok;
}

int WaitForSingleObject(int32_t h, int32_t milliseconds)
{
    uint32_t ms = (uint32_t)milliseconds; /* 0xFFFFFFFF = INFINITE */
    struct timespec start, now, tick = {0, 10 * 1000 * 1000};
    struct proc *p;
    int running;
    clock_gettime(CLOCK_MONOTONIC, &start);
    for (;;) {
        pthread_mutex_lock(&lock);
        p = lookup(h, -1);
        running = p && still_running(p);
        pthread_mutex_unlock(&lock);
        if (!p)
            return WAIT_FAILED;
        if (!running)
            return WAIT_OBJECT_0;
        if (ms == 0)
            return WAIT_TIMEOUT;
        if (ms != 0xFFFFFFFFu) {
            clock_gettime(CLOCK_MONOTONIC, &now);
            if ((now.tv_sec - start.tv_sec) * 1000 + (now.tv_nsec - start.tv_nsec) / 1000000 >=
                (int64_t)ms)
                return WAIT_TIMEOUT;
        }
        nanosleep(&tick, NULL);
    }
}

int SuspendThread(int32_t hThread)
{
    struct proc *p;
    int prev = -1;
    pthread_mutex_lock(&lock);
    p = lookup(hThread, 1);
    if (p && p->suspend < MAXIMUM_SUSPEND_COUNT) {
        prev = p->suspend++;
        if (prev == 0 && still_running(p))
            kill(p->pid, SIGSTOP);
    }
    pthread_mutex_unlock(&lock);
    return prev;
}

int ResumeThread(int32_t hThread)
{
    struct proc *p;
    int prev = -1;
    pthread_mutex_lock(&lock);
    p = lookup(hThread, 1);
    if (p) {
        prev = p->suspend;
        if (prev > 0 && --p->suspend == 0 && still_running(p))
            kill(p->pid, SIGCONT);
    }
    pthread_mutex_unlock(&lock);
    return prev;
}

/* Mono binds `Declare Auto Function CopyFileEx` to this exact name, with UTF-8 strings. */
int CopyFileEx(const char *existing, const char *newName, COPY_PROGRESS progress,
               int32_t data, int32_t cancelFlag, int32_t copyFlags)
{
    char *src = existing ? dup_mapped(existing) : NULL;
    char *dst = newName ? dup_mapped(newName) : NULL;
    char *buf = malloc(COPY_CHUNK);
    int in = -1, out = -1, ok = 0, quiet = 0, keep = 0;
    struct stat sst, dst_st;
    int64_t done = 0;
    ssize_t r, w, off;
    (void)cancelFlag; /* passed by value by DalreTix, so it cannot be watched */

    if (!src || !dst || !buf)
        goto out;
    in = open(src, O_RDONLY | O_CLOEXEC);
    if (in < 0 || fstat(in, &sst) != 0 || S_ISDIR(sst.st_mode))
        goto out;
    if (stat(dst, &dst_st) == 0 && dst_st.st_dev == sst.st_dev && dst_st.st_ino == sst.st_ino) {
        keep = 1; /* a file onto itself: never truncate it */
        goto out;
    }
    out = open(dst, O_WRONLY | O_CREAT | O_TRUNC | O_CLOEXEC |
                        ((copyFlags & COPY_FILE_FAIL_IF_EXISTS) ? O_EXCL : 0),
               sst.st_mode & 0777);
    if (out < 0) {
        keep = 1; /* not ours to delete */
        goto out;
    }
    for (;;) {
        do
            r = read(in, buf, COPY_CHUNK);
        while (r < 0 && errno == EINTR);
        if (r < 0)
            goto out;
        if (r == 0)
            break;
        for (off = 0; off < r; off += w) {
            do
                w = write(out, buf + off, (size_t)(r - off));
            while (w < 0 && errno == EINTR);
            if (w <= 0)
                goto out;
        }
        done += r;
        if (progress && !quiet) {
            int rc = progress(sst.st_size, done, sst.st_size, done, 1, 0, 0, 0, data);
            if (rc == PROGRESS_CANCEL)
                goto out;
            if (rc == PROGRESS_STOP) {
                keep = 1;
                goto out;
            }
            if (rc == PROGRESS_QUIET)
                quiet = 1;
        }
    }
    ok = close(out) == 0;
    out = -1;
out:
    if (in >= 0)
        close(in);
    if (out >= 0)
        close(out);
    if (!ok && !keep && dst)
        unlink(dst);
    free(src);
    free(dst);
    free(buf);
    return ok;
}

/* Not Windows API: helpers through which libuser32.so sees the programs started above. */

/* The pid of the newest running started program whose command line's first token equals
 * program (both with "\" mapped to "/"), else 0. */
int dalretix_find_started(const char *program)
{
    char *want = program ? dup_mapped(program) : NULL;
    unsigned long best_seq = 0;
    int i, pid = 0;
    if (!want)
        return 0;
    pthread_mutex_lock(&lock);
    for (i = 0; i < nprocs; i++)
        if (procs[i].used && procs[i].pid > 0 && procs[i].seq > best_seq &&
            strcmp(procs[i].program, want) == 0 && still_running(&procs[i])) {
            best_seq = procs[i].seq;
            pid = procs[i].pid;
        }
    pthread_mutex_unlock(&lock);
    free(want);
    return pid;
}

/* Ends the running started program with this pid (SIGTERM, then SIGCONT in case it is
 * suspended). 1 if there was one, else 0. */
int dalretix_close_started(int pid)
{
    int i, done = 0;
    pthread_mutex_lock(&lock);
    for (i = 0; i < nprocs && !done; i++)
        if (procs[i].used && pid > 0 && procs[i].pid == pid && still_running(&procs[i])) {
            kill(pid, SIGTERM);
            kill(pid, SIGCONT);
            done = 1;
        }
    pthread_mutex_unlock(&lock);
    return done;
}
