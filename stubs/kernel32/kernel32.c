/* Stand-in for kernel32's GlobalMemoryStatus on machines that are not Windows: fills
   MEMORYSTATUS (two 32-bit fields, then six SIZE_T byte counts) from /proc/meminfo. A 32-bit
   program is shown at most 2147483647 bytes, as Windows does; a 64-bit one the whole memory. */
#include <stdio.h>
#include <string.h>
#include <stddef.h>

typedef struct {
    unsigned int dwLength, dwMemoryLoad;
    size_t dwTotalPhys, dwAvailPhys, dwTotalPageFile, dwAvailPageFile, dwTotalVirtual, dwAvailVirtual;
} MEMORYSTATUS;

static unsigned long long kb(const char *text, const char *name)
{
    const char *at = strstr(text, name);
    unsigned long long value = 0;
    if (at) sscanf(at + strlen(name), " %llu", &value);
    return value;
}

static size_t capped(unsigned long long bytes)
{
    return sizeof(size_t) == 4 && bytes > 2147483647ULL ? 2147483647U : (size_t)bytes;
}

static void read_text(const char *path, char *text, size_t size)
{
    FILE *f = fopen(path, "r");
    text[0] = 0;
    if (f) { text[fread(text, 1, size - 1, f)] = 0; fclose(f); }
}

void GlobalMemoryStatus(MEMORYSTATUS *info)
{
    char text[8192];
    read_text("/proc/meminfo", text, sizeof text);
    unsigned long long total = kb(text, "MemTotal:"), avail = kb(text, "MemAvailable:");
    unsigned long long swap = kb(text, "SwapTotal:"), swapFree = kb(text, "SwapFree:");
    read_text("/proc/self/status", text, sizeof text);
    /* The user address space: 2 GB for a 32-bit program, 128 TB for a 64-bit one. */
    unsigned long long space = sizeof(size_t) == 4 ? 2147483647ULL : 1ULL << 47;
    info->dwLength = sizeof *info;
    info->dwMemoryLoad = total ? (unsigned int)((total - avail) * 100 / total) : 0;
    info->dwTotalPhys = capped(total * 1024);
    info->dwAvailPhys = capped(avail * 1024);
    info->dwTotalPageFile = capped((total + swap) * 1024);
    info->dwAvailPageFile = capped((avail + swapFree) * 1024);
    info->dwTotalVirtual = capped(space);
    info->dwAvailVirtual = capped(space - kb(text, "VmSize:") * 1024);
}
