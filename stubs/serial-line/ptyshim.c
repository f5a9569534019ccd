/* Stand-in glue for the serial line: an LD_PRELOAD shim for Mono's SerialPort on a pseudo-terminal.
 * Mono sets the modem lines (DTR/RTS) when it opens a port; a pty has none, so those ioctls fail
 * with ENOTTY and Open() fails. Here TIOCMBIS, TIOCMBIC, TIOCMGET and TIOCMSET succeed instead
 * (TIOCMGET reports DTR/RTS/CTS/DSR/CD set); every other call goes to the real ioctl. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long req, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, req);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl) real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int r = real_ioctl(fd, req, arg);
    if (r == -1 && errno == ENOTTY &&
        (req == TIOCMBIS || req == TIOCMBIC || req == TIOCMGET || req == TIOCMSET)) {
        if (req == TIOCMGET && arg) *(int *)arg = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
        errno = 0;
        return 0;
    }
    return r;
}
