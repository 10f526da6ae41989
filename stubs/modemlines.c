/*
 * Stand-in for the controller's serial line: lets Mono's SerialPort open a pseudo-terminal.
 * Not part of PXFAdjLoader.
 *
 * Mono's SerialPort.Open (libMonoPosixHelper.so) sets the DTR/RTS modem lines with
 * ioctl(TIOCMGET) then ioctl(TIOCMSET); a pseudo-terminal has no modem lines and answers ENOTTY
 * ("Inappropriate ioctl for device"), so Open throws. Loaded with LD_PRELOAD, this library makes
 * TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC succeed on a pseudo-terminal slave, keeping the line state
 * per descriptor (the far end is reported present: CTS, DSR and CD on). Every other call, and
 * these four on anything that is not a pseudo-terminal, goes to the real ioctl unchanged.
 *
 * Build: gcc -shared -fPIC -O2 -o modemlines.so modemlines.c -ldl   (stubs/start-device.sh does it)
 * Use:   LD_PRELOAD=/path/to/stubs/modemlines.so mono PXFAdjLoader.exe
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stddef.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>
#include <termios.h>

#define MAX_FD 1024

static int lines[MAX_FD];  /* modem-line bits set by TIOCMSET/TIOCMBIS, per descriptor */

/* Unix98 pseudo-terminal slaves (/dev/pts/N) have major numbers 136..143. */
static int is_pty_slave(int fd)
{
    struct stat st;
    return fd >= 0 && fd < MAX_FD && fstat(fd, &st) == 0 && S_ISCHR(st.st_mode)
        && major(st.st_rdev) >= 136 && major(st.st_rdev) <= 143;
}

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int ret, saved;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");

    ret = real_ioctl(fd, request, arg);
    if (ret == 0 || (request != TIOCMGET && request != TIOCMSET && request != TIOCMBIS && request != TIOCMBIC))
        return ret;
    saved = errno;
    if ((saved != ENOTTY && saved != EINVAL) || !is_pty_slave(fd) || arg == NULL) {
        errno = saved;
        return ret;
    }
    switch (request) {
    case TIOCMGET: *(int *)arg = lines[fd] | TIOCM_CTS | TIOCM_DSR | TIOCM_CD; break;
    case TIOCMSET: lines[fd] = *(int *)arg & (TIOCM_DTR | TIOCM_RTS); break;
    case TIOCMBIS: lines[fd] |= *(int *)arg & (TIOCM_DTR | TIOCM_RTS); break;
    case TIOCMBIC: lines[fd] &= ~*(int *)arg; break;
    }
    return 0;
}
