/*
 * Scanner stand-in, part 2: a tiny LD_PRELOAD library for the serial line that scanner.sh makes.
 * A pty has no modem-control lines, so the ioctls that read and set them (TIOCMGET, TIOCMSET,
 * TIOCMBIS, TIOCMBIC) fail with ENOTTY, and Mono's SerialPort.Open fails when DtrEnable or
 * RtsEnable is set. On a terminal that answers so, this library reports the lines as set and
 * lets the call succeed; every other ioctl goes to the C library unchanged.
 * Build: gcc -shared -fPIC -o ptymodem.so ptymodem.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <unistd.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int ret;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    ret = real_ioctl(fd, request, arg);
    if (ret == -1 && errno == ENOTTY && isatty(fd) &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET)
            *(int *)arg = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CAR;
        return 0;
    }
    return ret;
}
