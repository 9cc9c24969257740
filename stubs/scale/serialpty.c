/* STAND-IN helper (LD_PRELOAD) for the stand-in indicator and semaphore: lets Mono's SerialPort
   open a pty. Ptys refuse the modem-line ioctls (TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC) with ENOTTY;
   this library answers them, keeps the lines of each fd, and when $SCALE_DTR_LOG names a file it
   appends "<seconds> <tty> DTR <0|1>" to it on every change of the lines, so the semaphore can be seen. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <sys/ioctl.h>
#include <time.h>
#include <unistd.h>

static int lines[1024];

int ioctl(int fd, unsigned long req, ...)
{
    static int (*real)(int, unsigned long, void *);
    va_list ap;
    va_start(ap, req);
    int *bits = va_arg(ap, int *);
    va_end(ap);
    if (!real)
        real = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    int r = real(fd, req, bits);
    if (r == 0 || errno != ENOTTY || fd < 0 || fd >= 1024 || !isatty(fd))
        return r;
    switch (req) {
    case TIOCMGET: *bits = lines[fd]; return 0;
    case TIOCMSET: lines[fd] = *bits; break;
    case TIOCMBIS: lines[fd] |= *bits; break;
    case TIOCMBIC: lines[fd] &= ~*bits; break;
    default: return r;
    }
    const char *log = getenv("SCALE_DTR_LOG");
    FILE *f = log ? fopen(log, "a") : NULL;
    if (f) {
        struct timespec t;
        clock_gettime(CLOCK_REALTIME, &t);
        fprintf(f, "%ld.%03ld %s DTR %d\n", (long)t.tv_sec, t.tv_nsec / 1000000, ttyname(fd), (lines[fd] & TIOCM_DTR) != 0);
        fclose(f);
    }
    return 0;
}
