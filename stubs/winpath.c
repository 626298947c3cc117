/* Stand-in shim for Windows paths under Mono: libgdiplus opens image files with fopen, which
   MONO_IOMAP does not cover, so Image.FromFile/Image.Save on backslash paths fail. Preloaded with
   LD_PRELOAD, this turns every '\' into '/' before calling the real fopen. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

FILE *fopen(const char *path, const char *mode)
{
    static FILE *(*real_fopen)(const char *, const char *);
    if (!real_fopen)
        real_fopen = (FILE *(*)(const char *, const char *))dlsym(RTLD_NEXT, "fopen");
    if (!path || !strchr(path, '\\'))
        return real_fopen(path, mode);
    char *copy = strdup(path);
    for (char *p = copy; *p; p++)
        if (*p == '\\')
            *p = '/';
    FILE *f = real_fopen(copy, mode);
    free(copy);
    return f;
}
