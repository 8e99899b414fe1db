/* Stand-in for the modem-control lines of a null-modem cable on a pseudo-terminal.
 * Mono's SerialPort.Open asks for the modem lines (TIOCMGET/TIOCMSET), which a pty refuses
 * ("Inappropriate ioctl for device"). Preloaded into the program, this answers those ioctls on
 * ptys as the cable would: our DTR/RTS are kept, and the recorder's end is always ready
 * (CTS, DSR, CD). Every other ioctl, and every other device, goes to the C library. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>

static int is_pty(int fd)
{
    struct stat st;
    if (fstat(fd, &st) != 0 || !S_ISCHR(st.st_mode)) return 0;
    return major(st.st_rdev) >= 136 && major(st.st_rdev) <= 143; /* Unix98 pty slaves */
}

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    static int lines = TIOCM_DTR | TIOCM_RTS;
    va_list ap;
    va_start(ap, request);
    int *arg = va_arg(ap, int *);
    va_end(ap);
    if (!real_ioctl) real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    if ((request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC) && is_pty(fd)) {
        if (request == TIOCMGET) *arg = lines | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
        else if (request == TIOCMSET) lines = *arg;
        else if (request == TIOCMBIS) lines |= *arg;
        else lines &= ~*arg;
        return 0;
    }
    return real_ioctl(fd, request, arg);
}
