/*
 * Stand-in for a real RS-232 port: LD_PRELOAD shim that lets Mono's SerialPort open the
 * pseudo-terminal of the M208 device stand-in (stubs/m208-device.sh). The library opens its
 * port at 7 data bits, even parity; a Linux pty only takes 8 bits without parity and has no
 * modem lines. So tcsetattr asks for CS8 without parity, and the TIOCM* ioctls that a pty
 * refuses report success.
 * Built by stubs/m208-device.sh: gcc -shared -fPIC -o ptyshim.so ptyshim.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <termios.h>
int tcsetattr(int fd, int act, const struct termios *t) {          /* pty: CS8, no parity only */
    static int (*real)(int, int, const struct termios *);
    if (!real) real = dlsym(RTLD_NEXT, "tcsetattr");
    struct termios c = *t;
    c.c_cflag = (c.c_cflag & ~(CSIZE | PARENB | PARODD)) | CS8;
    return real(fd, act, &c);
}
int ioctl(int fd, unsigned long req, ...) {                         /* pty: no modem lines */
    static int (*real)(int, unsigned long, ...);
    if (!real) real = dlsym(RTLD_NEXT, "ioctl");
    va_list ap; va_start(ap, req); void *arg = va_arg(ap, void *); va_end(ap);
    int r = real(fd, req, arg);
    if (r < 0 && (errno == ENOTTY || errno == EINVAL) &&
        (req == TIOCMGET || req == TIOCMSET || req == TIOCMBIS || req == TIOCMBIC)) {
        if (req == TIOCMGET && arg) *(int *)arg = 0;
        errno = 0; return 0;
    }
    return r;
}
