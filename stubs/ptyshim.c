/* The one file here not in Visual Basic: a native shim, loaded with LD_PRELOAD, that lets Mono's
 * SerialPort open a pseudo-terminal (the DAQ-1000 box stand-in, see daqbox.sh). Mono sets the DTR
 * and RTS lines with the modem ioctls, which a pty lacks, and Open then fails with "Inappropriate
 * ioctl for device". Where the real call fails with ENOTTY, TIOCMGET, TIOCMSET, TIOCMBIS and
 * TIOCMBIC answer success (TIOCMGET with no lines set); every other call passes through.
 * A real box on a real serial port needs none of this. */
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
        if (request == TIOCMGET)
            *(int *)arg = 0;
        return 0;
    }
    return result;
}
