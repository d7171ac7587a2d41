/* Stand-in for a serial device's modem lines. A pty has none, so the modem-line ioctls
   (TIOCMGET, TIOCMSET, TIOCMBIS, TIOCMBIC) fail on it, and Mono's SerialPort, which sets RTS and
   DTR on every open, can't open the pty of serial-device.sh. Loaded with LD_PRELOAD, this library
   makes those ioctls succeed on a terminal that refuses them, keeping the lines in a variable. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <unistd.h>

static int lines;

int ioctl(int fd, unsigned long request, ...) {
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    int *arg = va_arg(ap, int *);
    va_end(ap);
    if (!real_ioctl) real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int r = real_ioctl(fd, request, arg);
    if (r != -1 || (errno != ENOTTY && errno != EINVAL) || !isatty(fd)) return r;
    switch (request) {
    case TIOCMGET: *arg = lines; return 0;
    case TIOCMSET: lines = *arg; return 0;
    case TIOCMBIS: lines |= *arg; return 0;
    case TIOCMBIC: lines &= ~*arg; return 0;
    }
    return r;
}
