/*
 * Part of the DP60 device stand-in: an LD_PRELOAD library that lets Mono's SerialPort use the
 * stand-in's pseudo-terminal. For a pseudo-terminal fd (character device, major 136..143) only:
 * the modem-line ioctls succeed (TIOCMGET reports no lines), and a poll for input with no time
 * limit returns at once, reporting input when there is none, so that the read finds 0 bytes.
 * Every other fd and call passes through unchanged.
 * Build: gcc -shared -fPIC -o ptyshim.so ptyshim.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <poll.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>

static int is_pty(int fd)
{
    struct stat st;
    if (fstat(fd, &st) != 0 || !S_ISCHR(st.st_mode))
        return 0;
    return major(st.st_rdev) >= 136 && major(st.st_rdev) <= 143;
}

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = dlsym(RTLD_NEXT, "ioctl");
    if ((request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC) && is_pty(fd)) {
        if (request == TIOCMGET)
            *(int *)arg = 0;
        return 0;
    }
    return real_ioctl(fd, request, arg);
}

int poll(struct pollfd *fds, nfds_t nfds, int timeout)
{
    static int (*real_poll)(struct pollfd *, nfds_t, int);
    if (!real_poll)
        real_poll = dlsym(RTLD_NEXT, "poll");
    if (nfds == 1 && timeout < 0 && (fds[0].events & POLLIN) && is_pty(fds[0].fd)) {
        int r = real_poll(fds, 1, 0);
        if (r == 0) {
            fds[0].revents = POLLIN;
            return 1;
        }
        return r;
    }
    return real_poll(fds, nfds, timeout);
}
