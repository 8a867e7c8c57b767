/* Stand-in piece for the serial line of the Live Player stand-in: a shared library that the
 * program loads with LD_PRELOAD. Opening a port sets its modem lines (TIOCMGET, then TIOCMSET);
 * a USB serial driver accepts that, a pseudo-terminal refuses it with ENOTTY. Only when the
 * kernel refuses one of those two requests does this library answer it, keeping each
 * descriptor's modem lines as a driver would. Every other call goes to the C library. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

static int lines[1024];

int ioctl(int fd, unsigned long request, ...)
{
    static int (*next)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int result;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!next)
        next = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    result = next(fd, request, arg);
    if (result == -1 && errno == ENOTTY && fd >= 0 && fd < 1024) {
        if (request == TIOCMGET) {
            *(int *)arg = lines[fd];
            return 0;
        }
        if (request == TIOCMSET) {
            lines[fd] = *(int *)arg;
            return 0;
        }
    }
    return result;
}
