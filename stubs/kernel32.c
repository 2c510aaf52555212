/* Stand-in for kernel32's SearchPathA, built as a native library for mono; not the Windows DLL.
   The name is looked up in the program's folder (where this library lies), the current folder,
   then each folder of PATH. The full path is written into the buffer, which comes by reference
   (char **) as the Declare passes it, and its length is returned; 0 when it is not found or
   does not fit. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <libgen.h>
#include <limits.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

static int found(const char *dir, const char *name, int size, char *buffer)
{
    char path[PATH_MAX];
    int length = snprintf(path, sizeof path, "%s/%s", dir, name);
    if (access(path, F_OK) != 0 || length >= size)
        return 0;
    memcpy(buffer, path, length + 1);
    return length;
}

int SearchPathA(const char *path, const char *name, const char *extension, int size, char **buffer, char *file_part)
{
    Dl_info info;
    char here[PATH_MAX], current[PATH_MAX];
    int length = 0;
    (void)path; (void)extension; (void)file_part;
    if (dladdr((void *)SearchPathA, &info) && info.dli_fname && realpath(info.dli_fname, here))
        length = found(dirname(here), name, size, *buffer);
    if (!length && getcwd(current, sizeof current))
        length = found(current, name, size, *buffer);
    if (!length && getenv("PATH")) {
        char *folders = strdup(getenv("PATH")), *rest = folders, *folder;
        while (!length && (folder = strsep(&rest, ":")))
            length = found(*folder ? folder : ".", name, size, *buffer);
        free(folders);
    }
    return length;
}
