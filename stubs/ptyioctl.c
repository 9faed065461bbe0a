/*
 * Stand-in for a real serial line's modem-control lines (LD_PRELOAD library).
 * Mono's SerialPort sets RTS/DTR by ioctl when it opens and whenever RtsEnable changes; a
 * pseudo-terminal refuses those with ENOTTY. This library answers only the TIOCMGET, TIOCMSET,
 * TIOCMBIS and TIOCMBIC ioctls that fail that way, so the program's own SerialPort code runs over
 * a socat pty pair. Every other ioctl goes to the C library unchanged.
 * Build: gcc -shared -fPIC -o ptyioctl.so ptyioctl.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int result;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, arg);
    if (result == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET && arg)
            *(int *)arg = TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
        errno = 0;
        return 0;
    }
    return result;
}
