/* Stand-in for the one kernel32 function that Delete Temp Files declares, built into
 * libkernel32.so beside the exe so that Mono can load it. GetDiskFreeSpaceExA does the real work
 * with statvfs of the path it is given ("C:" is the folder C: in the working directory, which
 * stands in for the drive): a 32-bit BOOL, nonzero on success, 0 on failure. */
#include <sys/statvfs.h>

int GetDiskFreeSpaceExA(const char *path, unsigned long long *free_to_caller,
                        unsigned long long *total, unsigned long long *total_free)
{
    struct statvfs fs;
    if (path == 0 || statvfs(path, &fs) != 0)
        return 0;
    if (free_to_caller)
        *free_to_caller = (unsigned long long)fs.f_bavail * fs.f_frsize;
    if (total)
        *total = (unsigned long long)fs.f_blocks * fs.f_frsize;
    if (total_free)
        *total_free = (unsigned long long)fs.f_bfree * fs.f_frsize;
    return 1;
}
