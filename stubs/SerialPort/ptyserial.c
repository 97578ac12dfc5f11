/* Stand-in for a serial line (device stand-in, not the project's code): preloaded into the
 * programs (LD_PRELOAD) so that a pseudo-terminal from socat (stubs/SerialPort/device.sh) can be
 * opened as a serial port by Mono's SerialPort. A pty has no modem lines and Linux keeps it at
 * 8 data bits without parity, so Mono's Open fails there ("Inappropriate ioctl for device" on
 * DTR/RTS; "Invalid argument" from glibc's tcsetattr, which reads back 7 bits/even parity and
 * finds them changed). On a pty only, this keeps the modem lines that are set, and takes and
 * reports back the character size, parity and stop bits that were set; every other terminal
 * and call goes through unchanged. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>
#include <termios.h>

#define MAXFD 1024
#define LINE (CSIZE | PARENB | PARODD | CSTOPB)
static tcflag_t line_set[MAXFD];
static char has_line[MAXFD];
static int modem[MAXFD];

static int is_pty(int fd)
{
    struct stat st;
    return fd >= 0 && fd < MAXFD && fstat(fd, &st) == 0 && S_ISCHR(st.st_mode)
        && major(st.st_rdev) >= 136 && major(st.st_rdev) <= 143;
}

int tcsetattr(int fd, int act, const struct termios *t)
{
    static int (*real)(int, int, const struct termios *);
    if (!real) real = dlsym(RTLD_NEXT, "tcsetattr");
    int r = real(fd, act, t);
    if (r == -1 && errno == EINVAL && is_pty(fd) && act >= TCSANOW && act <= TCSAFLUSH) r = 0;
    if (r == 0 && is_pty(fd)) { line_set[fd] = t->c_cflag & LINE; has_line[fd] = 1; }
    return r;
}

int tcgetattr(int fd, struct termios *t)
{
    static int (*real)(int, struct termios *);
    if (!real) real = dlsym(RTLD_NEXT, "tcgetattr");
    int r = real(fd, t);
    if (r == 0 && is_pty(fd) && has_line[fd]) t->c_cflag = (t->c_cflag & ~LINE) | line_set[fd];
    return r;
}

int ioctl(int fd, unsigned long req, ...)
{
    static int (*real)(int, unsigned long, ...);
    if (!real) real = dlsym(RTLD_NEXT, "ioctl");
    va_list ap;
    va_start(ap, req);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    int r = real(fd, req, arg);
    if (r == 0 || errno != ENOTTY || !is_pty(fd)) return r;
    switch (req) {
    case TIOCMGET: *(int *)arg = modem[fd]; return 0;
    case TIOCMSET: modem[fd] = *(int *)arg; return 0;
    case TIOCMBIS: modem[fd] |= *(int *)arg; return 0;
    case TIOCMBIC: modem[fd] &= ~*(int *)arg; return 0;
    }
    return r;
}
