/* Stand-in for a real USB-RS485 serial adapter: an LD_PRELOAD library.
 * The purger stand-in sits behind a pseudo-terminal, and Mono's SerialPort.Open fails on a pty
 * in two places that a real adapter passes: the modem-line ioctls (DTR/RTS) get ENOTTY, and
 * tcsetattr gets EINVAL because a pty cannot keep the parity bit. This library answers success
 * in just those two cases, so the program's own SerialPort code runs unchanged.
 * Build: gcc -shared -fPIC -o serialadapter.so serialadapter.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <termios.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list args;
    void *arg;
    int result;

    va_start(args, request);
    arg = va_arg(args, void *);
    va_end(args);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, arg);
    if (result == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMBIS || request == TIOCMBIC || request == TIOCMSET))
        return 0;
    return result;
}

int tcsetattr(int fd, int actions, const struct termios *settings)
{
    static int (*real_tcsetattr)(int, int, const struct termios *);
    int result;

    if (!real_tcsetattr)
        real_tcsetattr = (int (*)(int, int, const struct termios *))dlsym(RTLD_NEXT, "tcsetattr");
    result = real_tcsetattr(fd, actions, settings);
    if (result == -1 && errno == EINVAL && (settings->c_cflag & PARENB))
        return 0;
    return result;
}
