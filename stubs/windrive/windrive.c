/*
 * Stand-in for the Windows drives (c:\, d:\, ...) that 004 and 005 write their backups to. Mono
 * maps no drive letter: a path such as c:\数据备份_x\bkdata.bak reaches the C library as
 * <current folder>/c:\数据备份_x\bkdata.bak (or with "/" for "\" where MONO_IOMAP maps it).
 * Loaded with LD_PRELOAD=libwindrive.so, this turns every such path, in each file call the
 * programs make, into the folder of that drive: <POS_DRIVES>/<letter>/数据备份_x/bkdata.bak, with
 * "\" read as "/". POS_DRIVES defaults to $HOME/drives; a drive's folder is made when first used.
 * Every other path is passed on unchanged.
 */
#define _GNU_SOURCE
#include <ctype.h>
#include <dirent.h>
#include <dlfcn.h>
#include <fcntl.h>
#include <limits.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/stat.h>
#include <sys/statfs.h>
#include <sys/statvfs.h>
#include <sys/time.h>
#include <unistd.h>
#include <utime.h>

#define REAL(name) static __typeof__(name) *real; if (!real) real = (__typeof__(name) *)dlsym(RTLD_NEXT, #name)

/* The path as this machine holds it: a drive path turned into its folder, any other path as is. */
static const char *drive_path(const char *path, char *buf)
{
    const char *p, *drive = NULL;
    if (!path) return path;
    for (p = path; *p; p++)
        if ((p == path || p[-1] == '/') && isalpha((unsigned char)p[0]) && p[1] == ':' &&
            (p[2] == '\\' || p[2] == '/' || p[2] == 0)) { drive = p; break; }
    if (!drive) return path;
    const char *root = getenv("POS_DRIVES");
    char home[PATH_MAX];
    if (!root || !*root) {
        snprintf(home, sizeof home, "%s/drives", getenv("HOME") ? getenv("HOME") : "/tmp");
        root = home;
    }
    static __typeof__(mkdir) *real_mkdir;
    if (!real_mkdir) real_mkdir = (__typeof__(mkdir) *)dlsym(RTLD_NEXT, "mkdir");
    int n = snprintf(buf, PATH_MAX, "%s/%c", root, tolower((unsigned char)drive[0]));
    real_mkdir(root, 0777);
    real_mkdir(buf, 0777);
    snprintf(buf + n, PATH_MAX - n, "/%s", drive[2] ? drive + 3 : "");
    for (char *q = buf + n; *q; q++)
        if (*q == '\\') *q = '/';
    return buf;
}

int open(const char *path, int flags, ...)
{
    REAL(open); char b[PATH_MAX]; va_list ap; va_start(ap, flags);
    mode_t mode = (flags & (O_CREAT | O_TMPFILE)) ? va_arg(ap, mode_t) : 0; va_end(ap);
    return real(drive_path(path, b), flags, mode);
}
int open64(const char *path, int flags, ...)
{
    REAL(open64); char b[PATH_MAX]; va_list ap; va_start(ap, flags);
    mode_t mode = (flags & (O_CREAT | O_TMPFILE)) ? va_arg(ap, mode_t) : 0; va_end(ap);
    return real(drive_path(path, b), flags, mode);
}
FILE *fopen(const char *path, const char *mode) { REAL(fopen); char b[PATH_MAX]; return real(drive_path(path, b), mode); }
int stat(const char *path, struct stat *st) { REAL(stat); char b[PATH_MAX]; return real(drive_path(path, b), st); }
int lstat(const char *path, struct stat *st) { REAL(lstat); char b[PATH_MAX]; return real(drive_path(path, b), st); }
int statfs(const char *path, struct statfs *st) { REAL(statfs); char b[PATH_MAX]; return real(drive_path(path, b), st); }
int statvfs(const char *path, struct statvfs *st) { REAL(statvfs); char b[PATH_MAX]; return real(drive_path(path, b), st); }
int access(const char *path, int mode) { REAL(access); char b[PATH_MAX]; return real(drive_path(path, b), mode); }
int chdir(const char *path) { REAL(chdir); char b[PATH_MAX]; return real(drive_path(path, b)); }
int chmod(const char *path, mode_t mode) { REAL(chmod); char b[PATH_MAX]; return real(drive_path(path, b), mode); }
int mkdir(const char *path, mode_t mode) { REAL(mkdir); char b[PATH_MAX]; return real(drive_path(path, b), mode); }
int rmdir(const char *path) { REAL(rmdir); char b[PATH_MAX]; return real(drive_path(path, b)); }
int unlink(const char *path) { REAL(unlink); char b[PATH_MAX]; return real(drive_path(path, b)); }
int remove(const char *path) { REAL(remove); char b[PATH_MAX]; return real(drive_path(path, b)); }
DIR *opendir(const char *path) { REAL(opendir); char b[PATH_MAX]; return real(drive_path(path, b)); }
ssize_t readlink(const char *path, char *out, size_t size) { REAL(readlink); char b[PATH_MAX]; return real(drive_path(path, b), out, size); }
char *realpath(const char *path, char *out) { REAL(realpath); char b[PATH_MAX]; return real(drive_path(path, b), out); }
int utime(const char *path, const struct utimbuf *t) { REAL(utime); char b[PATH_MAX]; return real(drive_path(path, b), t); }
int utimes(const char *path, const struct timeval t[2]) { REAL(utimes); char b[PATH_MAX]; return real(drive_path(path, b), t); }
int rename(const char *from, const char *to)
{
    REAL(rename); char b[PATH_MAX], c[PATH_MAX]; return real(drive_path(from, b), drive_path(to, c));
}
int link(const char *from, const char *to)
{
    REAL(link); char b[PATH_MAX], c[PATH_MAX]; return real(drive_path(from, b), drive_path(to, c));
}
int symlink(const char *target, const char *to)
{
    REAL(symlink); char b[PATH_MAX], c[PATH_MAX]; return real(drive_path(target, b), drive_path(to, c));
}
