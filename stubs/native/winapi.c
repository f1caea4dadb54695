/*
 * winapi.c - stand-in for the Windows DLL functions that DragonNet declares
 * (kernel32, user32, winmm, shell32), for running the program under Mono on
 * Linux.  Mono maps the DLL names onto this library (libwinapi.so, placed
 * beside DragonNet.exe) through <dllmap> entries in the program's App.config
 * (DragonNet.exe.config).  The VB
 * Declare / DllImport lines stay exactly as they are.
 *
 * Each function answers from this machine: processor count and page size
 * from sched_getaffinity/sysconf, memory from /proc/meminfo (sysinfo as a
 * fallback), the millisecond clock from clock_gettime(CLOCK_MONOTONIC).
 * SendMessageA does nothing and returns 0.  ShellExecute stands in for the
 * Windows shell and its printer; it takes paths as the program gives them
 * on Windows ('\\' becomes '/').  The verb "Print" copies the file into a
 * spool folder ($DRAGON_PRINT_SPOOL, default $TMPDIR or /tmp); every other
 * verb goes to a plain opener that appends "<ISO time> <verb> <target>" to a
 * log ($DRAGON_OPEN_LOG, default <temp folder>/dragon-opened.txt), because
 * this machine has no desktop program to open files or web pages with.
 *
 * The structures follow the layouts the VB code declares (32-bit Integer
 * fields), not the 64-bit Windows ones, because Mono hands us a pointer to
 * exactly the managed layout; writing more would overrun it.
 *
 * Build: gcc -shared -fPIC -O2 -o <outdir>/libwinapi.so stubs/native/winapi.c
 */
#define _GNU_SOURCE
#include <errno.h>
#include <fcntl.h>
#include <sched.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>
#include <sys/sysinfo.h>
#include <sys/types.h>
#include <time.h>
#include <unistd.h>

#define EXPORT __attribute__((visibility("default")))

/* ShellExecute results: above 32 is success; these are the Windows error codes. */
#define SE_OK 42
#define SE_ERR_FNF 2          /* file not found */
#define SE_ERR_PNF 3          /* path not found */
#define SE_ERR_ACCESSDENIED 5

/* ---------------------------------------------------------------- kernel32 */

/* SYSTEM_INFO as declared in frmOptions.EngineOptions.vb / ctlOptions.Handlers.vb: nine Integers. */
typedef struct {
    uint32_t dwOemID;              /* wProcessorArchitecture in the low word */
    uint32_t dwPageSize;
    uint32_t lpMinimumApplicationAddress;
    uint32_t lpMaximumApplicationAddress;
    uint32_t dwActiveProcessorMask;
    uint32_t dwNumberOfProcessors;
    uint32_t dwProcessorType;
    uint32_t dwAllocationGranularity;
    uint32_t dwReserved;           /* wProcessorLevel, wProcessorRevision */
} SYSTEM_INFO32;

/* MEMORYSTATUS as declared in modMemory.vb: eight Integers. */
typedef struct {
    uint32_t dwLength, dwMemoryLoad, dwTotalPhys, dwAvailPhys,
             dwTotalPageFile, dwAvailPageFile, dwTotalVirtual, dwAvailVirtual;
} MEMORYSTATUS32;

/* MEMORYSTATUSEX: two Integers, then 64-bit values (low/high Integer pairs in VB). */
typedef struct {
    uint32_t dwLength, dwMemoryLoad;
    uint64_t ullTotalPhys, ullAvailPhys, ullTotalPageFile, ullAvailPageFile,
             ullTotalVirtual, ullAvailVirtual, ullAvailExtendedVirtual;
} __attribute__((packed)) MEMORYSTATUSEX64;

/* Logical processors this process may run on (what `nproc` prints). */
static long processor_count(void)
{
    cpu_set_t set;
    if (sched_getaffinity(0, sizeof set, &set) == 0) {
        int n = CPU_COUNT(&set);
        if (n > 0) return n;
    }
    long n = sysconf(_SC_NPROCESSORS_ONLN);
    return n > 0 ? n : 1;
}

EXPORT void GetSystemInfo(SYSTEM_INFO32 *si)
{
    if (!si) return;
    long n = processor_count();
    long page = sysconf(_SC_PAGESIZE);
    memset(si, 0, sizeof *si);
#if defined(__x86_64__)
    si->dwOemID = 9;               /* PROCESSOR_ARCHITECTURE_AMD64 */
    si->dwProcessorType = 8664;    /* PROCESSOR_AMD_X8664 */
#elif defined(__i386__)
    si->dwOemID = 0;               /* PROCESSOR_ARCHITECTURE_INTEL */
    si->dwProcessorType = 586;     /* PROCESSOR_INTEL_PENTIUM */
#elif defined(__aarch64__)
    si->dwOemID = 12;              /* PROCESSOR_ARCHITECTURE_ARM64 */
#endif
    si->dwPageSize = (uint32_t)(page > 0 ? page : 4096);
    si->lpMinimumApplicationAddress = 0x00010000u;
    si->lpMaximumApplicationAddress = 0x7FFEFFFFu;   /* 32-bit fields: the 2 GB view */
    si->dwActiveProcessorMask = n >= 32 ? 0xFFFFFFFFu : ((1u << n) - 1u);
    si->dwNumberOfProcessors = (uint32_t)n;
    si->dwAllocationGranularity = si->dwPageSize > 65536 ? si->dwPageSize : 65536;
}

struct meminfo {
    uint64_t total, avail, swap_total, swap_free;
};

static void read_meminfo(struct meminfo *m)
{
    memset(m, 0, sizeof *m);
    int have_avail = 0;
    FILE *f = fopen("/proc/meminfo", "r");
    if (f) {
        char key[64];
        unsigned long long kb;
        char line[256];
        while (fgets(line, sizeof line, f)) {
            if (sscanf(line, "%63[^:]: %llu", key, &kb) != 2) continue;
            uint64_t b = (uint64_t)kb * 1024u;
            if (!strcmp(key, "MemTotal")) m->total = b;
            else if (!strcmp(key, "MemAvailable")) { m->avail = b; have_avail = 1; }
            else if (!strcmp(key, "SwapTotal")) m->swap_total = b;
            else if (!strcmp(key, "SwapFree")) m->swap_free = b;
        }
        fclose(f);
    }
    if (m->total == 0 || !have_avail) {
        struct sysinfo s;
        if (sysinfo(&s) == 0) {
            uint64_t u = s.mem_unit ? s.mem_unit : 1;
            if (m->total == 0) {
                m->total = (uint64_t)s.totalram * u;
                m->swap_total = (uint64_t)s.totalswap * u;
                m->swap_free = (uint64_t)s.freeswap * u;
            }
            if (!have_avail) m->avail = ((uint64_t)s.freeram + s.bufferram) * u;
        }
    }
    if (m->avail > m->total) m->avail = m->total;
}

/* This process's used address space (VmSize), for the "available virtual" fields. */
static uint64_t own_vmsize(void)
{
    uint64_t b = 0;
    FILE *f = fopen("/proc/self/status", "r");
    if (f) {
        char line[256];
        unsigned long long kb;
        while (fgets(line, sizeof line, f))
            if (sscanf(line, "VmSize: %llu", &kb) == 1) { b = (uint64_t)kb * 1024u; break; }
        fclose(f);
    }
    return b;
}

static uint32_t load_percent(const struct meminfo *m)
{
    return m->total ? (uint32_t)((m->total - m->avail) * 100u / m->total) : 0;
}

static uint32_t clamp32(uint64_t v)
{
    return v > 0xFFFFFFFFull ? 0xFFFFFFFFu : (uint32_t)v;   /* as Windows does above 4 GB */
}

EXPORT void GlobalMemoryStatus(MEMORYSTATUS32 *ms)
{
    if (!ms) return;
    struct meminfo m;
    read_meminfo(&m);
    uint64_t vtotal = 0x7FFE0000ull, vused = own_vmsize();
    ms->dwLength = sizeof *ms;
    ms->dwMemoryLoad = load_percent(&m);
    ms->dwTotalPhys = clamp32(m.total);
    ms->dwAvailPhys = clamp32(m.avail);
    ms->dwTotalPageFile = clamp32(m.total + m.swap_total);
    ms->dwAvailPageFile = clamp32(m.avail + m.swap_free);
    ms->dwTotalVirtual = (uint32_t)vtotal;
    ms->dwAvailVirtual = (uint32_t)(vused < vtotal ? vtotal - vused : 0);
}

EXPORT int GlobalMemoryStatusEx(MEMORYSTATUSEX64 *ms)
{
    if (!ms) return 0;
    struct meminfo m;
    read_meminfo(&m);
    uint64_t vtotal = 0x7FFFFFFE0000ull, vused = own_vmsize();   /* 128 TB user space */
    ms->dwMemoryLoad = load_percent(&m);
    ms->ullTotalPhys = m.total;
    ms->ullAvailPhys = m.avail;
    ms->ullTotalPageFile = m.total + m.swap_total;
    ms->ullAvailPageFile = m.avail + m.swap_free;
    ms->ullTotalVirtual = vtotal;
    ms->ullAvailVirtual = vused < vtotal ? vtotal - vused : 0;
    ms->ullAvailExtendedVirtual = 0;
    return 1;
}

/* ------------------------------------------------------------------ user32 */

EXPORT intptr_t SendMessageA(intptr_t hwnd, uint32_t msg, intptr_t wparam, intptr_t lparam)
{
    (void)hwnd; (void)msg; (void)wparam; (void)lparam;
    return 0;
}

/* ------------------------------------------------------------------- winmm */

EXPORT uint32_t timeGetTime(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return (uint32_t)((uint64_t)ts.tv_sec * 1000u + (uint64_t)ts.tv_nsec / 1000000u);
}

/* ----------------------------------------------------------------- shell32 */

static const char *temp_folder(void)
{
    const char *t = getenv("TMPDIR");
    return (t && *t) ? t : "/tmp";
}

/* mkdir -p */
static int make_dirs(const char *path)
{
    char buf[4096];
    size_t len = strlen(path);
    if (len == 0 || len >= sizeof buf) return -1;
    memcpy(buf, path, len + 1);
    for (char *p = buf + 1; *p; p++) {
        if (*p != '/') continue;
        *p = '\0';
        if (mkdir(buf, 0777) != 0 && errno != EEXIST) return -1;
        *p = '/';
    }
    if (mkdir(buf, 0777) != 0 && errno != EEXIST) return -1;
    struct stat st;
    return (stat(buf, &st) == 0 && S_ISDIR(st.st_mode)) ? 0 : -1;
}

/* A relative lpFile is taken relative to lpDirectory when that names it. */
static void resolve_file(const char *file, const char *dir, char *out, size_t n)
{
    if (file[0] != '/' && dir && *dir) {
        snprintf(out, n, "%s/%s", dir, file);
        if (access(out, F_OK) == 0) return;
    }
    snprintf(out, n, "%s", file);
}

/* "scheme:..." with a scheme of two or more letters (so "C:\x" is not one), or "www.". */
static int looks_like_url(const char *s)
{
    if (!strncasecmp(s, "www.", 4)) return 1;
    const char *p = s;
    if (!((*p >= 'A' && *p <= 'Z') || (*p >= 'a' && *p <= 'z'))) return 0;
    while ((*p >= 'A' && *p <= 'Z') || (*p >= 'a' && *p <= 'z') ||
           (*p >= '0' && *p <= '9') || *p == '+' || *p == '-' || *p == '.')
        p++;
    return *p == ':' && p - s >= 2;
}

/* The printer: copy the file into the spool folder under a name not yet used. */
static intptr_t spool_print(const char *path)
{
    int in = open(path, O_RDONLY);
    if (in < 0) return errno == EACCES ? SE_ERR_ACCESSDENIED : SE_ERR_FNF;

    const char *spool = getenv("DRAGON_PRINT_SPOOL");
    if (!spool || !*spool) spool = temp_folder();
    if (make_dirs(spool) != 0) { close(in); return SE_ERR_PNF; }

    const char *base = strrchr(path, '/');
    base = base ? base + 1 : path;
    const char *dot = strrchr(base, '.');
    int stem = dot && dot != base ? (int)(dot - base) : (int)strlen(base);
    const char *ext = base + stem;

    char dest[4096];
    int out = -1;
    for (int i = 0; i < 1000 && out < 0; i++) {
        if (i == 0) snprintf(dest, sizeof dest, "%s/%s", spool, base);
        else snprintf(dest, sizeof dest, "%s/%.*s.%d%s", spool, stem, base, i, ext);
        out = open(dest, O_WRONLY | O_CREAT | O_EXCL, 0666);
        if (out < 0 && errno != EEXIST) break;
    }
    if (out < 0) { close(in); return SE_ERR_ACCESSDENIED; }

    char buf[65536];
    ssize_t r;
    int ok = 1;
    while ((r = read(in, buf, sizeof buf)) != 0) {
        if (r < 0) { if (errno == EINTR) continue; ok = 0; break; }
        for (ssize_t off = 0; off < r;) {
            ssize_t w = write(out, buf + off, (size_t)(r - off));
            if (w < 0) { if (errno == EINTR) continue; ok = 0; break; }
            off += w;
        }
        if (!ok) break;
    }
    close(in);
    if (close(out) != 0) ok = 0;
    if (!ok) { unlink(dest); return SE_ERR_ACCESSDENIED; }
    return SE_OK;
}

/* The stand-in opener: append "<ISO time> <verb> <target>" to the open log. */
static int opener_record(const char *verb, const char *target)
{
    char logpath[4096];
    const char *log = getenv("DRAGON_OPEN_LOG");
    if (log && *log) snprintf(logpath, sizeof logpath, "%s", log);
    else snprintf(logpath, sizeof logpath, "%s/dragon-opened.txt", temp_folder());

    char *slash = strrchr(logpath, '/');
    if (slash && slash != logpath) {
        *slash = '\0';
        make_dirs(logpath);
        *slash = '/';
    }

    char stamp[32];
    time_t now = time(NULL);
    struct tm tm;
    gmtime_r(&now, &tm);
    strftime(stamp, sizeof stamp, "%Y-%m-%dT%H:%M:%SZ", &tm);

    size_t cap = strlen(stamp) + strlen(verb) + strlen(target) + 4;
    char *line = malloc(cap);
    if (!line) return -1;
    int len = snprintf(line, cap, "%s %s %s\n", stamp, verb, target);
    for (int i = 0; i < len - 1; i++)          /* one entry, one line */
        if (line[i] == '\n' || line[i] == '\r') line[i] = ' ';

    int fd = open(logpath, O_WRONLY | O_CREAT | O_APPEND, 0666);
    int ok = fd >= 0 && write(fd, line, (size_t)len) == len;
    if (fd >= 0 && close(fd) != 0) ok = 0;
    free(line);
    return ok ? 0 : -1;
}

/* Strings arrive as UTF-8 (Mono's "ANSI" on Linux); the result is pointer-sized. */
EXPORT intptr_t ShellExecute(void *hwnd, const char *operation, const char *file,
                             const char *parameters, const char *directory, int show)
{
    (void)hwnd; (void)parameters; (void)show;
    if (!file || !*file) return SE_ERR_FNF;

    char path[4096];
    resolve_file(file, directory, path, sizeof path);
    for (char *p = path; *p; p++)              /* a Windows path: '\\' separates */
        if (*p == '\\') *p = '/';

    if (operation && !strcasecmp(operation, "print"))
        return spool_print(path);

    const char *verb = (operation && *operation) ? operation : "open";
    const char *target = file;
    if (!looks_like_url(file)) {
        if (access(path, F_OK) != 0) return SE_ERR_FNF;
        target = path;
    }
    return opener_record(verb, target) == 0 ? SE_OK : SE_ERR_FNF;
}
