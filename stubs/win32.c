/* Stand-in for the Windows DLLs kernel32, user32, winmm and PDH.DLL, which cannot be had here:
   only the functions that the project's Declares call, under their ANSI names, doing their work
   on this machine. src/FreeSpaceBar2.vbproj builds it into libwin32.so beside the exe, and
   src/App.config maps the DLLs to it. A screensaver and a sound device are not rebuilt: their
   changes are written on standard error. */
#include <ctype.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <unistd.h>
#include <sys/statvfs.h>
#include <sys/utsname.h>

typedef uint32_t DWORD;

static DWORD cap(unsigned long long v) { return v > 0xFFFFFFFFull ? 0xFFFFFFFF : (DWORD)v; }

/* ---- kernel32: version, memory, module ---- */

typedef struct { DWORD size, major, minor, build, platform; char csd[128]; } OSVERSIONINFOA;

int GetVersionExA(OSVERSIONINFOA *info)
{
    struct utsname u;
    unsigned major = 0, minor = 0, build = 0;
    if (uname(&u) == 0) sscanf(u.release, "%u.%u.%u", &major, &minor, &build);
    info->major = major;
    info->minor = minor;
    info->build = build;
    info->platform = 2; /* VER_PLATFORM_WIN32_NT */
    return 1;
}

typedef struct { DWORD length, load, total_phys, avail_phys, total_page, avail_page, total_virtual, avail_virtual; } MEMORYSTATUS;

/* Windows' way: the page file counts memory and swap together; each value is capped at 4 GB. */
void GlobalMemoryStatus(MEMORYSTATUS *m)
{
    unsigned long long total = 0, avail = 0, swap = 0, swap_free = 0, kb;
    char line[256], name[64];
    FILE *f = fopen("/proc/meminfo", "r");
    while (f && fgets(line, sizeof line, f))
        if (sscanf(line, "%63[^:]: %llu", name, &kb) == 2) {
            if (!strcmp(name, "MemTotal")) total = kb;
            else if (!strcmp(name, "MemAvailable")) avail = kb;
            else if (!strcmp(name, "SwapTotal")) swap = kb;
            else if (!strcmp(name, "SwapFree")) swap_free = kb;
        }
    if (f) fclose(f);
    m->load = total ? (DWORD)(100 - avail * 100 / total) : 0;
    m->total_phys = cap(total * 1024);
    m->avail_phys = cap(avail * 1024);
    m->total_page = cap((total + swap) * 1024);
    m->avail_page = cap((avail + swap_free) * 1024);
    m->total_virtual = m->avail_virtual = 0xFFFFFFFF;
}

DWORD GetModuleFileNameA(DWORD module, char *buf, DWORD size)
{
    ssize_t n = size ? readlink("/proc/self/exe", buf, size - 1) : -1;
    if (n < 0) return 0;
    buf[n] = 0;
    return (DWORD)n;
}

/* ---- kernel32: drives, from WIN32_DRIVES such as "C=/;D=/mnt/data;N=remote:/srv/share" ---- */

static int find_drive(char letter, char *path, size_t size, int *remote)
{
    const char *spec = getenv("WIN32_DRIVES");
    if (!spec) spec = "C=/";
    while (*spec) {
        size_t len = strcspn(spec, ";");
        if (len > 2 && spec[1] == '=' && toupper((unsigned char)spec[0]) == toupper((unsigned char)letter)) {
            const char *p = spec + 2;
            len -= 2;
            *remote = len > 7 && !strncmp(p, "remote:", 7);
            if (*remote) { p += 7; len -= 7; }
            if (len >= size) len = size - 1;
            memcpy(path, p, len);
            path[len] = 0;
            return 1;
        }
        spec += len;
        if (*spec) spec++;
    }
    return 0;
}

DWORD GetLogicalDriveStringsA(DWORD size, char *buf)
{
    char path[4096];
    int remote;
    DWORD len = 0;
    for (char c = 'A'; c <= 'Z'; c++)
        if (find_drive(c, path, sizeof path, &remote)) {
            if (len + 4 < size) { buf[len] = c; memcpy(buf + len + 1, ":\\", 3); }
            len += 4;
        }
    if (len >= size) return len + 1;
    buf[len] = 0;
    return len;
}

DWORD GetDriveTypeA(const char *root)
{
    char path[4096];
    int remote;
    if (!root || !find_drive(root[0], path, sizeof path, &remote)) return 1; /* DRIVE_NO_ROOT_DIR */
    return remote ? 4 : 3; /* DRIVE_REMOTE : DRIVE_FIXED */
}

int GetDiskFreeSpaceA(const char *root, DWORD *sectors_per_cluster, DWORD *bytes_per_sector, DWORD *free_clusters, DWORD *total_clusters)
{
    char path[4096];
    int remote;
    struct statvfs st;
    unsigned long long cluster;
    if (!root || !find_drive(root[0], path, sizeof path, &remote) || statvfs(path, &st) != 0) return 0;
    *bytes_per_sector = 512;
    *sectors_per_cluster = st.f_frsize >= 512 ? st.f_frsize / 512 : 1;
    cluster = *sectors_per_cluster * 512ull;
    *free_clusters = cap(st.f_bavail * st.f_frsize / cluster);
    *total_clusters = cap(st.f_blocks * st.f_frsize / cluster);
    return 1;
}

/* ---- kernel32: ini files ([section], key=value); backslashes in the path read as slashes ---- */

static void unix_path(const char *in, char *out, size_t size)
{
    size_t i;
    for (i = 0; in[i] && i < size - 1; i++) out[i] = in[i] == '\\' ? '/' : in[i];
    out[i] = 0;
}

static char *trim(char *s)
{
    char *e;
    while (isspace((unsigned char)*s)) s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = 0;
    return s;
}

/* Reads one line of an ini file: a section header changes *in_section; a key=value line in the
   section that names key gives its value. */
static char *ini_value(char *line, const char *section, const char *key, int *in_section)
{
    char *s = trim(line), *eq;
    if (*s == '[') {
        if ((eq = strchr(s, ']'))) *eq = 0;
        *in_section = !strcasecmp(trim(s + 1), section);
    } else if (*in_section && (eq = strchr(s, '='))) {
        *eq = 0;
        if (!strcasecmp(trim(s), key)) return trim(eq + 1);
    }
    return NULL;
}

DWORD GetPrivateProfileStringA(const char *section, const char *key, const char *def, char *buf, DWORD size, const char *file)
{
    char path[4096], line[1024], found[1024];
    const char *value = def ? def : "";
    int in_section = 0;
    DWORD n;
    FILE *f;
    if (!size) return 0;
    unix_path(file, path, sizeof path);
    if ((f = fopen(path, "r"))) {
        char *v = NULL;
        while (!v && fgets(line, sizeof line, f)) v = ini_value(line, section, key, &in_section);
        if (v) value = strcpy(found, v);
        fclose(f);
    }
    n = strlen(value);
    if (n > size - 1) n = size - 1;
    memcpy(buf, value, n);
    buf[n] = 0;
    return n;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value, const char *file)
{
    char path[4096], line[1024], copy[1024], *out = NULL;
    size_t out_len = 0;
    int in_section = 0, done = 0;
    FILE *f, *mem = open_memstream(&out, &out_len);
    unix_path(file, path, sizeof path);
    if ((f = fopen(path, "r"))) {
        while (fgets(line, sizeof line, f)) {
            int was_in = in_section;
            strcpy(copy, line);
            if (ini_value(copy, section, key, &in_section) && !done) {
                fprintf(mem, "%s=%s\n", key, value);
                done = 1;
                continue;
            }
            if (was_in && !in_section && !done) { fprintf(mem, "%s=%s\n", key, value); done = 1; }
            fputs(line, mem);
        }
        fclose(f);
    }
    fflush(mem);
    if (out_len && out[out_len - 1] != '\n') fputc('\n', mem);
    if (!done) {
        if (!in_section) fprintf(mem, "[%s]\n", section);
        fprintf(mem, "%s=%s\n", key, value);
    }
    fclose(mem);
    if (!(f = fopen(path, "w"))) { free(out); return 0; }
    fwrite(out, 1, out_len, f);
    fclose(f);
    free(out);
    return 1;
}

/* ---- user32: the screensaver flag, and the request to start it ---- */

static int screensaver_active = 1;

int SystemParametersInfoA(DWORD action, DWORD uparam, int pvparam, DWORD winini)
{
    if (action != 17) return 0; /* SPI_SETSCREENSAVEACTIVE */
    if ((uparam != 0) != screensaver_active) {
        screensaver_active = uparam != 0;
        fprintf(stderr, "screensaver %s\n", screensaver_active ? "active" : "inactive");
    }
    return 1;
}

int SendMessageA(DWORD hwnd, DWORD msg, DWORD wparam, DWORD lparam)
{
    if (msg == 0x0112 && (wparam & 0xFFF0) == 0xF140 && screensaver_active) /* WM_SYSCOMMAND, SC_SCREENSAVE */
        fprintf(stderr, "screensaver started\n");
    return 0;
}

/* ---- winmm: one sound device, whose volume is kept here ---- */

static DWORD wave_volume = 0xFFFFFFFF;

DWORD waveOutGetNumDevs(void) { return 1; }

DWORD waveOutGetVolume(DWORD device, DWORD *volume)
{
    if (device != 0) return 2; /* MMSYSERR_BADDEVICEID */
    *volume = wave_volume;
    return 0;
}

DWORD waveOutSetVolume(DWORD device, DWORD volume)
{
    if (device != 0) return 2;
    wave_volume = volume;
    fprintf(stderr, "sound device %u volume %08X\n", device, volume);
    return 0;
}

/* ---- PDH: "\Processor(N)\% Processor Time" from /proc/stat's cpuN line ---- */

#define MAX_COUNTERS 16
#define PDH_CSTATUS_NO_OBJECT 0xC0000BB8
#define PDH_CSTATUS_INVALID_DATA 0xC0000BBA
#define PDH_INVALID_HANDLE 0xC0000BBC

static struct { int query, cpu; unsigned long long busy[2], total[2]; } counters[MAX_COUNTERS];
static int next_query = 1;

int PdhVbOpenQuery(int *query)
{
    *query = next_query++;
    return 0;
}

int PdhVbAddCounter(int query, const char *path, int *counter)
{
    int cpu, i;
    if (sscanf(path, "\\Processor(%d)", &cpu) != 1) return PDH_CSTATUS_NO_OBJECT;
    for (i = 0; i < MAX_COUNTERS; i++)
        if (!counters[i].query) {
            memset(&counters[i], 0, sizeof counters[i]);
            counters[i].query = query;
            counters[i].cpu = cpu;
            *counter = i + 1;
            return 0;
        }
    return PDH_INVALID_HANDLE;
}

int PdhCollectQueryData(int query)
{
    char line[512];
    FILE *f = fopen("/proc/stat", "r");
    if (!f) return PDH_CSTATUS_NO_OBJECT;
    while (fgets(line, sizeof line, f)) {
        unsigned long long v[8] = {0}, total = 0, busy;
        int cpu, i;
        if (sscanf(line, "cpu%d %llu %llu %llu %llu %llu %llu %llu %llu", &cpu,
                   &v[0], &v[1], &v[2], &v[3], &v[4], &v[5], &v[6], &v[7]) < 5) continue;
        for (i = 0; i < 8; i++) total += v[i];
        busy = total - v[3] - v[4]; /* all but idle and iowait */
        for (i = 0; i < MAX_COUNTERS; i++)
            if (counters[i].query == query && counters[i].cpu == cpu) {
                /* The first sample fills both slots. */
                counters[i].busy[0] = counters[i].total[1] ? counters[i].busy[1] : busy;
                counters[i].total[0] = counters[i].total[1] ? counters[i].total[1] : total;
                counters[i].busy[1] = busy;
                counters[i].total[1] = total;
            }
    }
    fclose(f);
    return 0;
}

double PdhVbGetDoubleCounterValue(int counter, int *status)
{
    unsigned long long dt;
    if (counter < 1 || counter > MAX_COUNTERS || !counters[counter - 1].query) { *status = PDH_INVALID_HANDLE; return 0; }
    dt = counters[counter - 1].total[1] - counters[counter - 1].total[0];
    *status = dt ? 0 : PDH_CSTATUS_INVALID_DATA;
    return dt ? 100.0 * (counters[counter - 1].busy[1] - counters[counter - 1].busy[0]) / dt : 0;
}

int PdhRemoveCounter(int counter)
{
    if (counter < 1 || counter > MAX_COUNTERS) return PDH_INVALID_HANDLE;
    counters[counter - 1].query = 0;
    return 0;
}

int PdhCloseQuery(int query)
{
    int i;
    for (i = 0; i < MAX_COUNTERS; i++)
        if (counters[i].query == query) counters[i].query = 0;
    return 0;
}
