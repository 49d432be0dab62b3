/*
 * Stand-in for the modem-control lines of a serial port. A pseudo-terminal (stubs/comports) has no
 * DTR/RTS lines, so Mono's SerialPort fails to open it ("Inappropriate ioctl for device"). Preloaded
 * with LD_PRELOAD, this library keeps the lines of each descriptor that the device refuses them for
 * (TIOCMGET, TIOCMSET, TIOCMBIS, TIOCMBIC) and prints each change to standard error as
 * "<device>: DTR on|off, RTS on|off", the device being the name it was opened by.
 * Build: gcc -shared -fPIC -o modemlines.so modemlines.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <fcntl.h>
#include <stdarg.h>
#include <stdio.h>
#include <string.h>
#include <sys/ioctl.h>
#include <unistd.h>

#define MAX_FDS 1024

static int lines[MAX_FDS];
static char names[MAX_FDS][256];

static int remember(int fd, const char *path)
{
    if (fd >= 0 && fd < MAX_FDS) {
        lines[fd] = 0;
        snprintf(names[fd], sizeof names[fd], "%s", path);
    }
    return fd;
}

static int opened(const char *real_name, const char *path, int flags, va_list ap)
{
    int (*real_open)(const char *, int, ...) = dlsym(RTLD_NEXT, real_name);
    mode_t mode = va_arg(ap, mode_t);
    return remember(real_open(path, flags, mode), path);
}

int open(const char *path, int flags, ...)
{
    va_list ap;
    va_start(ap, flags);
    int fd = opened("open", path, flags, ap);
    va_end(ap);
    return fd;
}

int open64(const char *path, int flags, ...)
{
    va_list ap;
    va_start(ap, flags);
    int fd = opened("open64", path, flags, ap);
    va_end(ap);
    return fd;
}

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = dlsym(RTLD_NEXT, "ioctl");
    int result = real_ioctl(fd, request, arg);
    if (result == 0 || errno != ENOTTY || fd < 0 || fd >= MAX_FDS || !isatty(fd))
        return result;

    int before = lines[fd];
    switch (request) {
    case TIOCMGET: *(int *)arg = lines[fd]; return 0;
    case TIOCMSET: lines[fd] = *(int *)arg; break;
    case TIOCMBIS: lines[fd] |= *(int *)arg; break;
    case TIOCMBIC: lines[fd] &= ~*(int *)arg; break;
    default: return result;
    }
    if ((before ^ lines[fd]) & (TIOCM_DTR | TIOCM_RTS))
        fprintf(stderr, "%s: DTR %s, RTS %s\n", names[fd],
                lines[fd] & TIOCM_DTR ? "on" : "off", lines[fd] & TIOCM_RTS ? "on" : "off");
    return 0;
}
