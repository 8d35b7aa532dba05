/* Preload shim for the controller STAND-IN setup (not part of the program, not a real device).
 * Mono's SerialPort.Open (libMonoPosixHelper serial.c) does two things a pseudo-terminal (the
 * stand-in's COM1) refuses:
 *  - set_signal/get_signals use TIOCMGET/TIOCMSET (ENOTTY on a pty). On a tty that refuses them,
 *    ioctl here keeps a per-fd copy of the modem lines instead: TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC
 *    succeed, and TIOCMGET reports CTS, DSR and CD on plus what was set. TIOCGSERIAL/TIOCSSERIAL
 *    (used by Mono only for a non-standard baud rate) succeed as no-ops.
 *  - set_attributes asks for odd parity; the pty drops PARENB and glibc's tcsetattr then reports
 *    EINVAL. tcsetattr here returns 0 when the only refused bits are PARENB/CSIZE/CREAD on a tty.
 * Every other call, and every call that succeeds, is passed through unchanged (dlsym RTLD_NEXT).
 * breakprop (tcsendbreak), discard_buffer (tcflush), FIONREAD/TIOCOUTQ and poll work on a pty.
 * Build: cc -shared -fPIC -o libptyshim.so ptyshim.c -ldl   Use: LD_PRELOAD=.../libptyshim.so */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <string.h>
#include <unistd.h>
#include <sys/ioctl.h>
#include <termios.h>

static int lines[1024];   /* modem lines per fd, 0 = never touched */

int ioctl(int fd, unsigned long req, ...)
{
    static int (*real)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int r, e, *m;

    va_start(ap, req);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real)
        real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    r = real(fd, req, arg);
    if (r == 0 || fd < 0 || fd >= 1024)
        return r;
    e = errno;
    if ((e != ENOTTY && e != EINVAL) || !isatty(fd)) {
        errno = e;
        return r;
    }
    m = &lines[fd];
    if (*m == 0)
        *m = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CAR;
    switch (req) {
    case TIOCMGET: *(int *)arg = *m | TIOCM_CTS | TIOCM_DSR | TIOCM_CAR; return 0;
    case TIOCMSET: *m = *(int *)arg | TIOCM_CTS | TIOCM_DSR | TIOCM_CAR; return 0;
    case TIOCMBIS: *m |= *(int *)arg; return 0;
    case TIOCMBIC: *m = (*m & ~*(int *)arg) | TIOCM_CTS | TIOCM_DSR | TIOCM_CAR; return 0;
    case TIOCGSERIAL: memset(arg, 0, 72); return 0;   /* struct serial_struct is 72 bytes */
    case TIOCSSERIAL: return 0;
    }
    errno = e;
    return r;
}

int tcsetattr(int fd, int act, const struct termios *t)
{
    static int (*real)(int, int, const struct termios *);
    struct termios now;
    int r, e;

    if (!real)
        real = (int (*)(int, int, const struct termios *))dlsym(RTLD_NEXT, "tcsetattr");
    r = real(fd, act, t);
    e = errno;
    if (r < 0 && e == EINVAL && isatty(fd) && tcgetattr(fd, &now) == 0 &&
        ((now.c_cflag ^ t->c_cflag) & ~(tcflag_t)(PARENB | CSIZE | CREAD)) == 0)
        return 0;
    errno = e;
    return r;
}
