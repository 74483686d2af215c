/* Stand-in for a serial driver on the device stand-in's pseudo-terminal, loaded with LD_PRELOAD.
   - Modem lines (RTS, DTR, ...): a pseudo-terminal has none and refuses TIOCMGET/TIOCMSET with
     ENOTTY, which makes Mono's SerialPort.Open fail. Those requests, on a terminal that refused
     them, are answered from one stored word.
   - Line settings: the kernel keeps a pseudo-terminal at 8 data bits and no parity, so the C
     library's tcsetattr reports EINVAL for 5 to 7 data bits or a parity; on a pseudo-terminal
     that is taken as done, as a UART would take it.
   Every other call goes to the C library as it is. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>
#include <termios.h>
#include <unistd.h>

static int modem_lines;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list args;
    va_start(args, request);
    int *arg = va_arg(args, int *);
    va_end(args);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int result = real_ioctl(fd, request, arg);
    if (result == -1 && errno == ENOTTY && isatty(fd)) {
        switch (request) {
        case TIOCMGET: *arg = modem_lines; return 0;
        case TIOCMSET: modem_lines = *arg; return 0;
        case TIOCMBIS: modem_lines |= *arg; return 0;
        case TIOCMBIC: modem_lines &= ~*arg; return 0;
        }
        errno = ENOTTY;
    }
    return result;
}

int tcsetattr(int fd, int actions, const struct termios *settings)
{
    static int (*real_tcsetattr)(int, int, const struct termios *);
    struct stat device;
    if (!real_tcsetattr)
        real_tcsetattr = (int (*)(int, int, const struct termios *))dlsym(RTLD_NEXT, "tcsetattr");
    int result = real_tcsetattr(fd, actions, settings);
    /* Unix98 pseudo-terminal slaves have the major numbers 136 to 143. */
    if (result == -1 && errno == EINVAL && fstat(fd, &device) == 0 && major(device.st_rdev) >= 136 && major(device.st_rdev) <= 143)
        return 0;
    return result;
}
