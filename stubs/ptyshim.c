/* Stand-in for a serial device's modem lines on a pseudo-terminal, preloaded (LD_PRELOAD) into Mono. A pty
 * refuses the ioctls that Mono's SerialPort uses to set DTR and RTS and to read CD, CTS and DSR (TIOCMGET,
 * TIOCMSET, TIOCMBIS, TIOCMBIC). Only where the real call fails with ENOTTY, this answers it, wired like a
 * loopback plug: DTR reads back as DSR and CD, RTS as CTS. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

#define OUTPUTS (TIOCM_DTR | TIOCM_RTS)

/* DTR and RTS as last set, by file descriptor. */
static int lines[4096];

int ioctl(int fd, unsigned long request, ...) {
    static int (*real)(int, unsigned long, ...);
    va_list list;
    int *bits, result;
    va_start(list, request);
    bits = va_arg(list, int *);
    va_end(list);
    if (!real) real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    result = real(fd, request, bits);
    if (result != -1 || errno != ENOTTY || fd < 0 || fd >= (int)(sizeof lines / sizeof *lines)) return result;
    switch (request) {
    case TIOCMGET:
        *bits = lines[fd] | (lines[fd] & TIOCM_DTR ? TIOCM_DSR | TIOCM_CD : 0) | (lines[fd] & TIOCM_RTS ? TIOCM_CTS : 0);
        return 0;
    case TIOCMSET:
        lines[fd] = *bits & OUTPUTS;
        return 0;
    case TIOCMBIS:
        lines[fd] |= *bits & OUTPUTS;
        return 0;
    case TIOCMBIC:
        lines[fd] &= ~*bits;
        return 0;
    }
    return result;
}
