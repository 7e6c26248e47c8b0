/*
 * Stand-in for the AR8600 receiver's serial cable (the RS-232 modem lines).
 *
 * The stand-in receiver talks over a pseudo-terminal pair made by socat. A pty
 * has no modem-control lines, so ioctl(TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC)
 * fails with ENOTTY, and Mono's SerialPort.Open (which asserts DTR and RTS)
 * gives up with "Inappropriate ioctl for device". Preloaded into mono, this
 * wrapper keeps a small modem-status word per process and answers those four
 * requests from it when the real call fails with ENOTTY. Every other request,
 * and every call that the real ioctl answers, passes through unchanged.
 *
 * Build: gcc -shared -fPIC -o <out>/libptyshim.so stubs/ptyshim.c -ldl
 * Use:   LD_PRELOAD=<out>/libptyshim.so mono Program.exe
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <termios.h>

typedef int (*ioctl_fn)(int, unsigned long, ...);

/* The lines a connected, powered receiver shows: CTS, DSR and DCD raised,
 * DTR and RTS as the program last set them (asserted to begin with). */
static int modem_lines = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CAR;

static int is_modem_request(unsigned long request)
{
    return request == TIOCMGET || request == TIOCMSET ||
           request == TIOCMBIS || request == TIOCMBIC;
}

int ioctl(int fd, unsigned long request, ...)
{
    static ioctl_fn real_ioctl;
    va_list ap;
    void *arg;
    int rc;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);

    if (!real_ioctl) {
        real_ioctl = (ioctl_fn)dlsym(RTLD_NEXT, "ioctl");
        if (!real_ioctl) {
            errno = ENOSYS;
            return -1;
        }
    }

    rc = real_ioctl(fd, request, arg);
    if (rc != -1 || errno != ENOTTY || !is_modem_request(request) || arg == 0)
        return rc;

    /* A pty: answer from the kept modem-status word. Only DTR and RTS are
     * the program's to change; the receiver's lines stay raised. */
    {
        int *bits = (int *)arg;
        const int settable = TIOCM_DTR | TIOCM_RTS;

        switch (request) {
        case TIOCMGET:
            *bits = modem_lines;
            break;
        case TIOCMSET:
            modem_lines = (modem_lines & ~settable) | (*bits & settable);
            break;
        case TIOCMBIS:
            modem_lines |= (*bits & settable);
            break;
        case TIOCMBIC:
            modem_lines &= ~(*bits & settable);
            break;
        }
    }
    errno = 0;
    return 0;
}
