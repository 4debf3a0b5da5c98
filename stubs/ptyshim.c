/* Stand-in support for the board stand-in (stubs/Board), not part of the program.
 * A pseudo-terminal has no modem lines, so the ioctl calls with which Mono's SerialPort.Open
 * sets DTR and RTS fail there. Loaded with LD_PRELOAD, this wraps ioctl: TIOCMGET (all lines 0),
 * TIOCMSET, TIOCMBIS and TIOCMBIC succeed where the real call fails with ENOTTY, and every
 * other call passes through unchanged.
 * Build: cc -shared -fPIC -o stubs/ptyshim.so stubs/ptyshim.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, void *);
    va_list ap;
    void *arg;
    int result;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, arg);
    if (result == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET)
            *(int *)arg = 0;
        return 0;
    }
    return result;
}
