/* Stand-in for the relay board's USB serial chip, preloaded with LD_PRELOAD: lets the
   modem-line requests TIOCMGET and TIOCMSET succeed on a pseudo-terminal, passes all else on. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    va_list args;
    va_start(args, request);
    void *arg = va_arg(args, void *);
    va_end(args);
    int (*next)(int, unsigned long, void *) = dlsym(RTLD_NEXT, "ioctl");
    int result = next(fd, request, arg);
    if (result < 0 && errno == ENOTTY && (request == TIOCMGET || request == TIOCMSET))
        return 0;
    return result;
}
