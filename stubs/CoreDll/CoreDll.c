/* Stand-in for Windows CE's CoreDll.Dll: the two memory calls that LogFile.vb declares,
   answered with this machine's own figures. Built by gcc into CoreDll.Dll beside IconXT.exe. */
#include <stdint.h>
#include <stdio.h>
#include <sys/resource.h>
#include <sys/sysinfo.h>
#include <unistd.h>

typedef struct {
    uint32_t dwLength, dwMemoryLoad, dwTotalPhys, dwAvailPhys,
             dwTotalPageFile, dwAvailPageFile, dwTotalVirtual, dwAvailVirtual;
} MEMORYSTATUS;

static uint32_t clamp(unsigned long long value)
{
    return value > UINT32_MAX ? UINT32_MAX : (uint32_t)value;
}

/* No object store here: all of the pages are program memory. */
int GetSystemMemoryDivision(uint32_t *storePages, uint32_t *ramPages, uint32_t *pageSize)
{
    *storePages = 0;
    *ramPages = clamp(sysconf(_SC_PHYS_PAGES));
    *pageSize = clamp(sysconf(_SC_PAGESIZE));
    return 1;
}

int GlobalMemoryStatus(MEMORYSTATUS *ms)
{
    struct sysinfo si;
    struct rlimit as;
    unsigned long long unit, total, used = 0, size;
    FILE *statm;

    if (sysinfo(&si) != 0)
        return 0;
    unit = si.mem_unit;
    ms->dwLength = sizeof *ms;
    ms->dwMemoryLoad = si.totalram ? (uint32_t)(100 - 100 * si.freeram / si.totalram) : 0;
    ms->dwTotalPhys = clamp(si.totalram * unit);
    ms->dwAvailPhys = clamp(si.freeram * unit);
    ms->dwTotalPageFile = clamp(si.totalswap * unit);
    ms->dwAvailPageFile = clamp(si.freeswap * unit);

    /* The process's address space: its limit, and what it does not use yet. */
    total = getrlimit(RLIMIT_AS, &as) == 0 && as.rlim_cur != RLIM_INFINITY ? as.rlim_cur : UINT64_MAX;
    statm = fopen("/proc/self/statm", "r");
    if (statm) {
        if (fscanf(statm, "%llu", &size) == 1)
            used = size * sysconf(_SC_PAGESIZE);
        fclose(statm);
    }
    ms->dwTotalVirtual = clamp(total);
    ms->dwAvailVirtual = clamp(total > used ? total - used : 0);
    return 1;
}
