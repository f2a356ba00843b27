/* Stand-in for the modem lines of a serial port, for the panel stand-in's pseudo-terminal.
 * Mono's SerialPort.Open sets RTS/DTR with TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC, which a pty
 * refuses with ENOTTY ("Inappropriate ioctl for device"). Loaded with LD_PRELOAD into the
 * program's mono process, this answers those four requests on a pty slave (Unix98, major
 * 136-143) from a kept value and passes every other call through unchanged.
 * Build: cc -shared -fPIC -o ptyioctl.so ptyioctl.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>

static int linee = TIOCM_DSR | TIOCM_CTS | TIOCM_CD;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*vera)(int, unsigned long, void *);
    va_list ap;
    void *arg;
    struct stat st;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!vera)
        vera = (int (*)(int, unsigned long, void *)) dlsym(RTLD_NEXT, "ioctl");

    if ((request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)
        && fstat(fd, &st) == 0 && S_ISCHR(st.st_mode)
        && major(st.st_rdev) >= 136 && major(st.st_rdev) <= 143) {
        if (request == TIOCMGET) *(int *) arg = linee;
        else if (request == TIOCMSET) linee = *(int *) arg;
        else if (request == TIOCMBIS) linee |= *(int *) arg;
        else linee &= ~*(int *) arg;
        return 0;
    }
    return vera(fd, request, arg);
}
