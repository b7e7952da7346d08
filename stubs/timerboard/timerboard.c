/* Stand-in for the coin timer board's relay wired to COM1, loaded with LD_PRELOAD. Opening the
 * port named "COM1" opens a pseudo-terminal instead, so Mono's SerialPort works on it, and the
 * modem-line ioctls of that port are answered here: DSR is held while DTR is set and the file
 * named by TIMERBOARD_RELAY holds 1 (time left); 0 there is time over. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <fcntl.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/ioctl.h>
#include <termios.h>
#include <unistd.h>

#define PORTS 16
static int port_fd[PORTS] = { -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1, -1 };
static int master_fd[PORTS];
static int lines[PORTS];

static int is_com1(const char *path)
{
    const char *base = strrchr(path, '/');
    return strcmp(base ? base + 1 : path, "COM1") == 0;
}

static int slot_of(int fd)
{
    for (int i = 0; i < PORTS; i++)
        if (port_fd[i] == fd && fd >= 0) return i;
    return -1;
}

static int open_com1(int flags)
{
    int master = posix_openpt(O_RDWR | O_NOCTTY);
    if (master < 0 || grantpt(master) < 0 || unlockpt(master) < 0) return -1;
    int (*real_open)(const char *, int, ...) = dlsym(RTLD_NEXT, "open");
    int fd = real_open(ptsname(master), flags | O_NOCTTY);
    for (int i = 0; i < PORTS && fd >= 0; i++)
        if (port_fd[i] < 0) { port_fd[i] = fd; master_fd[i] = master; lines[i] = 0; return fd; }
    return fd;
}

static int relay_closed(void)
{
    const char *path = getenv("TIMERBOARD_RELAY");
    FILE *f = path ? fopen(path, "r") : NULL;
    int c = f ? fgetc(f) : EOF;
    if (f) fclose(f);
    return c == '1';
}

int open(const char *path, int flags, ...)
{
    va_list ap;
    va_start(ap, flags);
    mode_t mode = va_arg(ap, mode_t);
    va_end(ap);
    if (is_com1(path)) return open_com1(flags);
    int (*real)(const char *, int, ...) = dlsym(RTLD_NEXT, "open");
    return real(path, flags, mode);
}

int open64(const char *path, int flags, ...)
{
    va_list ap;
    va_start(ap, flags);
    mode_t mode = va_arg(ap, mode_t);
    va_end(ap);
    if (is_com1(path)) return open_com1(flags);
    int (*real)(const char *, int, ...) = dlsym(RTLD_NEXT, "open64");
    return real(path, flags, mode);
}

int close(int fd)
{
    int slot = slot_of(fd);
    int (*real)(int) = dlsym(RTLD_NEXT, "close");
    if (slot >= 0) { port_fd[slot] = -1; real(master_fd[slot]); }
    return real(fd);
}

int ioctl(int fd, unsigned long request, ...)
{
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    int slot = slot_of(fd);
    if (slot >= 0) {
        int *bits = arg;
        switch (request) {
        case TIOCMGET:
            *bits = lines[slot] & ~TIOCM_DSR;
            if ((lines[slot] & TIOCM_DTR) && relay_closed()) *bits |= TIOCM_DSR;
            return 0;
        case TIOCMBIS: lines[slot] |= *bits; return 0;
        case TIOCMBIC: lines[slot] &= ~*bits; return 0;
        case TIOCMSET: lines[slot] = *bits; return 0;
        }
    }
    int (*real)(int, unsigned long, ...) = dlsym(RTLD_NEXT, "ioctl");
    return real(fd, request, arg);
}
