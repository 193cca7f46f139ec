/*
 * Stand-in glue for the bill acceptor stand-in (stubs/Acceptors): lets Mono's SerialPort open
 * the pseudo-terminal that Acceptors.exe links as a serial port. A pseudo-terminal has no modem
 * lines and keeps no data bits or parity, so Mono's port setup fails on it. Loaded with
 * LD_PRELOAD into the kiosk service, this remembers the line settings asked for on a
 * pseudo-terminal and reports them back, and answers the modem-line calls with DSR, CTS and CD
 * up. Every other file and call is passed through unchanged.
 * Built by Acceptors.vbproj into stubs/Acceptors/bin/libptyserial.so.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>
#include <termios.h>

#define MAX_FD 1024
static tcflag_t saved_cflag[MAX_FD];
static char has_cflag[MAX_FD];

/* Unix98 pseudo-terminal slaves have majors 136 to 143. */
static int is_pty(int fd)
{
    struct stat st;
    if (fd < 0 || fd >= MAX_FD || fstat(fd, &st) != 0 || !S_ISCHR(st.st_mode)) return 0;
    return major(st.st_rdev) >= 136 && major(st.st_rdev) <= 143;
}

int tcsetattr(int fd, int action, const struct termios *t)
{
    static int (*real)(int, int, const struct termios *);
    if (!real) real = dlsym(RTLD_NEXT, "tcsetattr");
    if (t && is_pty(fd)) {
        /* The line itself is set to 8 bits without parity, which is all a pseudo-terminal keeps. */
        struct termios line = *t;
        saved_cflag[fd] = t->c_cflag;
        has_cflag[fd] = 1;
        line.c_cflag = (line.c_cflag & ~(CSIZE | PARENB | PARODD)) | CS8;
        return real(fd, action, &line);
    }
    return real(fd, action, t);
}

int tcgetattr(int fd, struct termios *t)
{
    static int (*real)(int, struct termios *);
    if (!real) real = dlsym(RTLD_NEXT, "tcgetattr");
    int r = real(fd, t);
    if (r == 0 && t && is_pty(fd) && has_cflag[fd]) t->c_cflag = saved_cflag[fd];
    return r;
}

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real)(int, unsigned long, ...);
    if (!real) real = dlsym(RTLD_NEXT, "ioctl");
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (is_pty(fd)) {
        switch (request) {
        case TIOCMGET: *(int *)arg = TIOCM_DSR | TIOCM_CTS | TIOCM_CD; return 0;
        case TIOCMSET: case TIOCMBIS: case TIOCMBIC: return 0;
        }
    }
    return real(fd, request, arg);
}
