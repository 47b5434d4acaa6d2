/*
 * Stand-in for the serial-port side of the WaveShare USB-CAN adapter: an LD_PRELOAD library for the
 * program. Mono's SerialPort asks a port for TIOCGSERIAL, TIOCSSERIAL (2,000,000 baud is a custom
 * rate) and the modem lines (TIOCMGET, TIOCMSET, TIOCMBIS, TIOCMBIC); a pseudo-terminal, which
 * stands for the adapter's USB serial port here (stubs/waveshare), answers ENOTTY and Open fails.
 * Where the kernel answers ENOTTY to just those requests, this answers success: a zeroed
 * serial_struct, no modem bits. All else is unchanged.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <linux/serial.h>
#include <stdarg.h>
#include <string.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...) {
    static int (*real)(int, unsigned long, ...);
    va_list args;
    void *arg;
    int result;
    va_start(args, request);
    arg = va_arg(args, void *);
    va_end(args);
    if (!real) real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    result = real(fd, request, arg);
    if (result == -1 && errno == ENOTTY) {
        switch (request) {
        case TIOCGSERIAL: memset(arg, 0, sizeof(struct serial_struct)); return 0;
        case TIOCMGET: *(int *)arg = 0; return 0;
        case TIOCSSERIAL: case TIOCMSET: case TIOCMBIS: case TIOCMBIC: return 0;
        }
    }
    return result;
}
