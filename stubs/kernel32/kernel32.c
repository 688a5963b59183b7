/* Stand-in for kernel32's GlobalMemoryStatus on machines that are not Windows: fills the eight
   32-bit fields of Form1.MEMORY_INFO from /proc/meminfo. Byte counts are capped at 2147483647,
   as Windows does for a 32-bit program. */
#include <stdio.h>
#include <string.h>

static unsigned long long kb(const char *text, const char *name)
{
    const char *at = strstr(text, name);
    unsigned long long value = 0;
    if (at) sscanf(at + strlen(name), " %llu", &value);
    return value;
}

static unsigned int capped(unsigned long long kilobytes)
{
    unsigned long long bytes = kilobytes * 1024;
    return bytes > 2147483647ULL ? 2147483647U : (unsigned int)bytes;
}

void GlobalMemoryStatus(unsigned int info[8])
{
    char text[8192] = "";
    FILE *f = fopen("/proc/meminfo", "r");
    if (f) { text[fread(text, 1, sizeof text - 1, f)] = 0; fclose(f); }
    unsigned long long total = kb(text, "MemTotal:"), avail = kb(text, "MemAvailable:");
    unsigned long long swap = kb(text, "SwapTotal:"), swapFree = kb(text, "SwapFree:");
    info[0] = 32;
    info[1] = total ? (unsigned int)((total - avail) * 100 / total) : 0;
    info[2] = capped(total);
    info[3] = capped(avail);
    info[4] = capped(total + swap);
    info[5] = capped(avail + swapFree);
    info[6] = 2147483647U;
    info[7] = 2147483647U;
}
