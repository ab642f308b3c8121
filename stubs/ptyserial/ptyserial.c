/* Stand-in for a real serial port's modem lines (RTS, DTR, ...), preloaded into the program.
   A pseudo-terminal has no modem lines and refuses TIOCMGET/TIOCMSET, which Mono's SerialPort
   calls when it opens a port and sets RTS or DTR. This library answers those two requests when
   the system refuses them, keeps the line states per file descriptor and prints each change.
   Every other ioctl is handed on unchanged.
   Build: gcc -shared -fPIC -o libptyserial.so ptyserial.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stdio.h>
#include <sys/ioctl.h>

static int lines[1024];

int ioctl(int fd, unsigned long request, ...)
{
    static int (*next)(int, unsigned long, ...);
    va_list args;
    va_start(args, request);
    void *arg = va_arg(args, void *);
    va_end(args);
    if (!next)
        next = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int result = next(fd, request, arg);
    if (result == -1 && errno == ENOTTY && fd >= 0 && fd < 1024 &&
        (request == TIOCMGET || request == TIOCMSET)) {
        int *value = arg;
        if (request == TIOCMGET) {
            *value = lines[fd];
        } else if (lines[fd] != *value) {
            lines[fd] = *value;
            fprintf(stderr, "ptyserial: fd %d RTS %d DTR %d\n", fd,
                    !!(*value & TIOCM_RTS), !!(*value & TIOCM_DTR));
        }
        result = 0;
    }
    return result;
}
