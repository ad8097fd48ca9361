/*
 * Stand-in for the modem lines of a real serial port, loaded with LD_PRELOAD into Mono.
 * Mono's SerialPort.Open() reads and sets a port's modem lines (TIOCMGET, TIOCMSET, TIOCMBIS,
 * TIOCMBIC); a pseudo-terminal, such as the socat pair that joins the program to the board
 * stand-in, answers ENOTTY and the open fails. When the real call fails so, this answers as a
 * port with no modem lines would; every other ioctl passes through untouched. It is C, not
 * Visual Basic, because it replaces a C library call inside the Mono runtime's own process.
 * Build: gcc -shared -fPIC -o stubs/ptyshim.so stubs/ptyshim.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, void *);
    va_list args;
    void *arg;
    int result;

    va_start(args, request);
    arg = va_arg(args, void *);
    va_end(args);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, arg);
    if (result == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET)
            *(int *)arg = 0;
        return 0;
    }
    return result;
}
