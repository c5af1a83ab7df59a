/* Stand-in for kernel32's GetShortPathName, for Mono on Linux: loaded with LD_PRELOAD, it is
   found through Mono's mapping of kernel32.dll to __Internal. This file system has no 8.3 names,
   so an existing path is its own short form. */
#include <string.h>
#include <sys/stat.h>

int GetShortPathName(const char *longPath, char *shortPath, int size)
{
    char unixPath[4096];
    struct stat info;
    size_t i, length = strlen(longPath);

    if (size > 0)
        shortPath[0] = '\0';
    if (length >= sizeof unixPath)
        return 0;
    for (i = 0; i <= length; i++)
        unixPath[i] = longPath[i] == '\\' ? '/' : longPath[i];
    if (stat(unixPath, &info) != 0)
        return 0;
    if ((int)length >= size)
        return (int)length + 1;
    memcpy(shortPath, longPath, length + 1);
    return (int)length;
}
