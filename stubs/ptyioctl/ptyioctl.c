/* Stand-in for a serial port's modem-control lines on a pseudo-terminal.
 * Preloaded (LD_PRELOAD) into a program that opens a pseudo-terminal as a serial port: a
 * pseudo-terminal has no modem lines, so TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC fail there, and
 * Mono's SerialPort.Open gives up. Where the real ioctl fails on a pseudo-terminal, these
 * requests succeed on a per-descriptor record of the lines (DTR, RTS set by the program;
 * CTS, DSR, CD reported as up, as a connected device holds them). Every other call, and every
 * call on a real serial port, goes to the C library unchanged.
 * Build: gcc -shared -fPIC -O2 -o stubs/ptyioctl/libptyioctl.so stubs/ptyioctl/ptyioctl.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>
#include <termios.h>

#define MAX_FD 1024

static int lines[MAX_FD];

static int is_pty(int fd)
{
    struct stat st;
    /* Unix98 pseudo-terminal slaves have major numbers 136 to 143; masters are /dev/ptmx (5). */
    if (fstat(fd, &st) != 0 || !S_ISCHR(st.st_mode))
        return 0;
    return (major(st.st_rdev) >= 136 && major(st.st_rdev) <= 143) || major(st.st_rdev) == 5;
}

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int rc, saved;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");

    rc = real_ioctl(fd, request, arg);
    if (rc != -1 || (errno != ENOTTY && errno != EINVAL) || fd < 0 || fd >= MAX_FD)
        return rc;
    if (request != TIOCMGET && request != TIOCMSET && request != TIOCMBIS && request != TIOCMBIC)
        return rc;
    saved = errno;
    if (!is_pty(fd)) {
        errno = saved;
        return rc;
    }
    switch (request) {
    case TIOCMGET:
        *(int *)arg = lines[fd] | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
        break;
    case TIOCMSET:
        lines[fd] = *(int *)arg & (TIOCM_DTR | TIOCM_RTS);
        break;
    case TIOCMBIS:
        lines[fd] |= *(int *)arg & (TIOCM_DTR | TIOCM_RTS);
        break;
    case TIOCMBIC:
        lines[fd] &= ~*(int *)arg;
        break;
    }
    errno = 0;
    return 0;
}
