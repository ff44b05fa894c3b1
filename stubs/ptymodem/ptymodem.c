/*
 * Stand-in for the modem lines of a serial port, for the customer display (客显) on a
 * pseudo-terminal. Mono's SerialPort sets RTS/DTR when it opens a port, and a pseudo-terminal has
 * no modem lines, so the open fails ("Inappropriate ioctl for device"). Loaded with
 * LD_PRELOAD=libptymodem.so, this lets those requests succeed on a port that has no lines (and
 * reports none set); every other ioctl is passed on unchanged.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, void *);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl) real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    int result = real_ioctl(fd, request, arg);
    if (result == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET) *(int *)arg = 0;
        return 0;
    }
    return result;
}
