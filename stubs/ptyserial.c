/* LD_PRELOAD library for Mono's SerialPort on a pseudo-terminal, which stands in for the
   serial cable here. A pty has no modem lines, so the TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC
   ioctls that SerialPort.Open uses to set DTR fail with ENOTTY. Where they do, this answers
   success (TIOCMGET reads no lines set). A pty also keeps CS8 and no parity, so once it holds
   them, tcsetattr with 7 data bits or parity fails with EINVAL; where it does, the same
   attributes are set again with CS8 and PARENB cleared. Every other call is passed on unchanged. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stddef.h>
#include <sys/ioctl.h>
#include <termios.h>

int ioctl(int fd, unsigned long request, ...)
{
	static int (*real_ioctl)(int, unsigned long, ...);
	va_list ap;
	void *arg;
	int ret;

	va_start(ap, request);
	arg = va_arg(ap, void *);
	va_end(ap);
	if (real_ioctl == NULL)
		real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
	ret = real_ioctl(fd, request, arg);
	if (ret == -1 && errno == ENOTTY && (request == TIOCMGET || request == TIOCMSET
			|| request == TIOCMBIS || request == TIOCMBIC)) {
		if (request == TIOCMGET)
			*(int *)arg = 0;
		return 0;
	}
	return ret;
}

int tcsetattr(int fd, int optional_actions, const struct termios *termios_p)
{
	static int (*real_tcsetattr)(int, int, const struct termios *);
	struct termios t;
	int ret;

	if (real_tcsetattr == NULL)
		real_tcsetattr = (int (*)(int, int, const struct termios *))dlsym(RTLD_NEXT, "tcsetattr");
	ret = real_tcsetattr(fd, optional_actions, termios_p);
	if (ret == -1 && errno == EINVAL) {
		t = *termios_p;
		t.c_cflag = (t.c_cflag & ~(CSIZE | PARENB)) | CS8;
		return real_tcsetattr(fd, optional_actions, &t);
	}
	return ret;
}
