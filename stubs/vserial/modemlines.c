/* Stand-in piece of the virtual serial port (see README): a pseudo-terminal has no modem lines, so
 * ioctl TIOCMBIS, TIOCMBIC, TIOCMGET and TIOCMSET fail on it and Mono's SerialPort.Open gives up.
 * Preloaded with LD_PRELOAD, this lets those four calls succeed on a terminal that lacks the lines;
 * every other call goes to the C library unchanged. Only native code can do that, hence C. */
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
    if (result < 0 && (errno == ENOTTY || errno == EINVAL) &&
        (request == TIOCMBIS || request == TIOCMBIC || request == TIOCMGET || request == TIOCMSET)) {
        if (request == TIOCMGET)
            *(int *)arg = 0;
        return 0;
    }
    return result;
}
