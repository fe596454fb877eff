/* Stand-in for imagehlp.dll's MakeSureDirectoryPathExists (Windows only): creates every folder
   up to the path's last separator, backslash or slash. Like the Windows file system it matches
   an existing folder whatever its case. Nonzero on success. */
#include <dirent.h>
#include <errno.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>

/* Replaces the last component of path (which ends at its terminator) by the name of an existing
   entry that differs from it in case only. */
static void match_case(char *path, char *last)
{
    struct stat st;
    if (stat(path, &st) == 0) return;
    char saved = *last;
    *last = '\0';
    DIR *dir = opendir(last != path ? path : saved == '/' ? "/" : ".");
    *last = saved;
    if (!dir) return;
    char *name = last + (*last == '/');
    struct dirent *e;
    while ((e = readdir(dir)) != NULL)
        if (strlen(e->d_name) == strlen(name) && strcasecmp(e->d_name, name) == 0) {
            memcpy(name, e->d_name, strlen(name));
            break;
        }
    closedir(dir);
}

long long MakeSureDirectoryPathExists(const char *lpPath)
{
    char *path = strdup(lpPath);
    char *last = path;
    int ok = 1;
    for (char *p = path; *p; p++)
        if (*p == '\\') *p = '/';
    for (char *p = path + 1; *p; p++) {
        if (*p != '/') continue;
        *p = '\0';
        match_case(path, last);
        if (mkdir(path, 0777) != 0 && errno != EEXIST) ok = 0;
        *p = '/';
        last = p;
    }
    free(path);
    return ok;
}
