/*
 * Stand-in for a serial port's modem lines (DTR, RTS, ...), which a pseudo-terminal does not
 * have. Loaded with LD_PRELOAD into the program (and its tests) so that Mono's SerialPort can
 * open the unit stand-in's pty with DtrEnable = True: where the real ioctl fails with ENOTTY
 * for TIOCMGET, TIOCMSET, TIOCMBIS or TIOCMBIC, the line bits are kept in a variable instead.
 * A pty has no parity either: it drops PARENB, and glibc's tcsetattr then fails with EINVAL
 * although it applied all the rest; in that one case tcsetattr succeeds here, so that the port
 * opens with parity Par or Impar as often as with Nenhuma.
 * Build: gcc -shared -fPIC -o ptyshim.so ptyshim.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <termios.h>

static int lines;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int result = real_ioctl(fd, request, arg);
    if (result == -1 && errno == ENOTTY) {
        int *bits = arg;
        switch (request) {
        case TIOCMGET: *bits = lines; return 0;
        case TIOCMSET: lines = *bits; return 0;
        case TIOCMBIS: lines |= *bits; return 0;
        case TIOCMBIC: lines &= ~*bits; return 0;
        }
    }
    return result;
}

int tcsetattr(int fd, int action, const struct termios *t)
{
    static int (*real_tcsetattr)(int, int, const struct termios *);
    struct termios now;
    if (!real_tcsetattr)
        real_tcsetattr = (int (*)(int, int, const struct termios *))dlsym(RTLD_NEXT, "tcsetattr");
    int result = real_tcsetattr(fd, action, t);
    if (result == -1 && errno == EINVAL && (t->c_cflag & PARENB) && tcgetattr(fd, &now) == 0
        && (now.c_cflag | PARENB) == t->c_cflag)
        return 0;
    return result;
}
