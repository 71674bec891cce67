/* Stand-in for the modem lines (DTR, RTS, CTS...) that a pseudo-terminal does not have.
 * Loaded with LD_PRELOAD into the program's mono process, it answers success for TIOCMGET,
 * TIOCMSET, TIOCMBIS and TIOCMBIC where the real ioctl fails with ENOTTY, so that
 * SerialPort.Open works on the socat pty that stands in for the device's serial port. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int r = real_ioctl(fd, request, arg);
    if (r == -1 && errno == ENOTTY && (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET)
            *(int *)arg = 0;
        return 0;
    }
    return r;
}
