/* Platform shim preloaded under Mono (not part of the program): Mono's SerialPort sets DTR/RTS, which a pseudo-terminal
   refuses, so those ioctls succeed here; libgdiplus opens image files with fopen and ignores MONO_IOMAP, so a path with the
   program's backslashes that does not exist as written is opened with slashes; a pty keeps no parity, so glibc's tcsetattr
   fails with EINVAL when parity was asked and nothing else changed (Mono's SerialPort.Open with Even parity): it succeeds. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stdio.h>
#include <string.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>
#include <termios.h>
#include <unistd.h>
static int (*real_ioctl)(int, unsigned long, ...) = 0;
int ioctl(int fd, unsigned long req, ...) {
    va_list ap; va_start(ap, req); void *arg = va_arg(ap, void *); va_end(ap);
    if (!real_ioctl) real_ioctl = dlsym(RTLD_NEXT, "ioctl");
    int r = real_ioctl(fd, req, arg);
    if (r == -1 && (errno == ENOTTY || errno == EINVAL) &&
        (req == TIOCMGET || req == TIOCMSET || req == TIOCMBIS || req == TIOCMBIC)) {
        if (req == TIOCMGET && arg) *(int *)arg = TIOCM_DSR | TIOCM_CTS | TIOCM_CD;
        errno = 0; return 0;
    }
    return r;
}
int tcsetattr(int fd, int act, const struct termios *t) {
    int (*real)(int, int, const struct termios *) = dlsym(RTLD_NEXT, "tcsetattr");
    struct stat st;
    int r = real(fd, act, t);
    if (r == -1 && errno == EINVAL && (t->c_cflag & PARENB) && fstat(fd, &st) == 0 && S_ISCHR(st.st_mode) &&
        major(st.st_rdev) >= 136 && major(st.st_rdev) <= 143) { errno = 0; return 0; }   /* 136-143: Unix98 pty slaves */
    return r;
}
static FILE *apri(const char *name, const char *path, const char *mode) {
    FILE *(*real)(const char *, const char *) = dlsym(RTLD_NEXT, name);
    char buf[4096];
    if (path && strchr(path, '\\') && access(path, F_OK) != 0 && strlen(path) < sizeof buf) {
        char *p; strcpy(buf, path);
        for (p = buf; *p; p++) if (*p == '\\') *p = '/';
        return real(buf, mode);
    }
    return real(path, mode);
}
FILE *fopen(const char *path, const char *mode) { return apri("fopen", path, mode); }
FILE *fopen64(const char *path, const char *mode) { return apri("fopen64", path, mode); }
