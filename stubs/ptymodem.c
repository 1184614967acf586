/* Stand-in for serial hardware: an LD_PRELOAD library that lets Mono's SerialPort open a
 * pseudo-terminal. The kernel answers the modem-line ioctls TIOCMGET, TIOCMSET, TIOCMBIS and
 * TIOCMBIC with ENOTTY on a pty; here they act on a set of lines kept per process, as a UART's
 * would, with CTS, DSR and carrier always raised. Every other call goes to the real ioctl. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

static int lines = TIOCM_DTR | TIOCM_RTS;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    int *arg = va_arg(ap, int *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int rc = real_ioctl(fd, request, arg);
    if (rc != -1 || errno != ENOTTY)
        return rc;
    switch (request) {
    case TIOCMGET: *arg = lines | TIOCM_CTS | TIOCM_DSR | TIOCM_CAR; return 0;
    case TIOCMSET: lines = *arg & (TIOCM_DTR | TIOCM_RTS); return 0;
    case TIOCMBIS: lines |= *arg & (TIOCM_DTR | TIOCM_RTS); return 0;
    case TIOCMBIC: lines &= ~*arg; return 0;
    }
    return rc;
}
