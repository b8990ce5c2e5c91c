/* Stand-in for the serial modem lines (DTR, RTS and the rest) that a pseudo-terminal lacks.
 * Preloaded (LD_PRELOAD) into whatever opens the sensor stand-in's port: Mono's SerialPort sets
 * and reads these lines when it opens a port, and the kernel answers ENOTTY for them on a pty.
 * Where TIOCMGET, TIOCMSET, TIOCMBIS or TIOCMBIC fails with ENOTTY, the call succeeds instead,
 * and TIOCMGET reports no lines set. Every other call goes through unchanged. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list args;
    void *arg;
    int result;

    va_start(args, request);
    arg = va_arg(args, void *);
    va_end(args);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, arg);
    if (result == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET)
            *(int *)arg = 0;
        return 0;
    }
    return result;
}
