/* Stand-in only: LD_PRELOAD shim so Mono's SerialPort can open a pseudo-terminal (stubs/serial). */
/* On Unix98 pty slaves (major 136..143) only: answers TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC,     */
/* which the kernel refuses with ENOTTY, and drops PARENB in tcsetattr, which a pty cannot keep */
/* (glibc then fails with EINVAL, so Parity Even/Odd could not open), and answers a poll for    */
/* input at once: Mono's SerialPort.ReadExisting polls even when nothing is waiting and then    */
/* times out, where .NET returns what is there, possibly nothing. All else goes through.        */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <poll.h>
#include <stdarg.h>
#include <stddef.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>
#include <termios.h>

static int lines = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;

static int is_pty_slave(int fd)
{
    struct stat st;
    if (fstat(fd, &st) != 0 || !S_ISCHR(st.st_mode)) return 0;
    return major(st.st_rdev) >= 136 && major(st.st_rdev) <= 143;
}

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);

    if ((request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)
        && arg != NULL && is_pty_slave(fd)) {
        int *p = (int *)arg;
        switch (request) {
        case TIOCMGET: *p = lines; break;
        case TIOCMSET: lines = *p; break;
        case TIOCMBIS: lines |= *p; break;
        case TIOCMBIC: lines &= ~*p; break;
        }
        return 0;
    }
    if (!real_ioctl) real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    return real_ioctl(fd, request, arg);
}

int tcsetattr(int fd, int when, const struct termios *t)
{
    static int (*real_tcsetattr)(int, int, const struct termios *);
    struct termios copy;

    if (!real_tcsetattr) real_tcsetattr = (int (*)(int, int, const struct termios *))dlsym(RTLD_NEXT, "tcsetattr");
    if (t != NULL && (t->c_cflag & PARENB) && is_pty_slave(fd)) {
        copy = *t;
        copy.c_cflag &= ~(PARENB | PARODD);
        return real_tcsetattr(fd, when, &copy);
    }
    return real_tcsetattr(fd, when, t);
}

int poll(struct pollfd *fds, nfds_t nfds, int timeout)
{
    static int (*real_poll)(struct pollfd *, nfds_t, int);
    int n;

    if (!real_poll) real_poll = (int (*)(struct pollfd *, nfds_t, int))dlsym(RTLD_NEXT, "poll");
    if (nfds == 1 && fds[0].events == POLLIN && is_pty_slave(fds[0].fd)) {
        n = real_poll(fds, 1, 0);
        if (n == 0) fds[0].revents = POLLIN, n = 1; /* the read that follows takes what is there */
        return n;
    }
    return real_poll(fds, nfds, timeout);
}
