/* Stand-in for a serial line's modem-control lines on a pseudo-terminal: an LD_PRELOAD library that
   lets TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC succeed on a terminal that refuses them (a pty answers
   ENOTTY), keeping the lines' bits itself, so Mono's SerialPort opens a socat pty and sets RTS/DTR.
   Build: gcc -shared -fPIC -o bin/ptyfix.so ptyfix.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <unistd.h>

static int lines; /* the modem lines as last set */

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real)(int, unsigned long, ...);
    va_list ap;
    int *arg;
    int r;

    va_start(ap, request);
    arg = va_arg(ap, int *);
    va_end(ap);
    if (!real)
        real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    r = real(fd, request, arg);
    if (r == 0 || errno != ENOTTY || !isatty(fd))
        return r;
    switch (request) {
    case TIOCMGET: *arg = lines; return 0;
    case TIOCMSET: lines = *arg; return 0;
    case TIOCMBIS: lines |= *arg; return 0;
    case TIOCMBIC: lines &= ~*arg; return 0;
    }
    errno = ENOTTY;
    return r;
}
