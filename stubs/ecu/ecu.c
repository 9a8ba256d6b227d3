/*
 * Stand-in for the engine ECU on a serial line; not part of the program. Loaded with LD_PRELOAD,
 * it answers to one port name (ECU_PORT): opening that name gives a pseudo-terminal, and on that
 * descriptor it answers the modem-line ioctls that a pseudo-terminal lacks. TIOCMGET reports CTS
 * as the ECU's diagnostic line drives it at this instant: from the moment the port opens it plays
 * the frame whose twelve byte values stand in the file ECU_FRAME, over and over, at 8.192 ms a
 * bit. Every other call goes on to the real libc.
 *
 * Frame layout in bit times from the falling edge that ends the preamble: low until 16; byte n
 * (0 to 11) has its start bit low at 15 + 11n, data bit k at 16 + 11n + k (least significant
 * first, high for 1) and two stop bits high at 24 + 11n and 25 + 11n; then the line stays high
 * (the preamble) until the next frame's falling edge.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <fcntl.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/ioctl.h>
#include <termios.h>
#include <time.h>

#define BIT_MS 8.192
#define FRAME_BITS 170  /* 147 bit times of frame, then 23 of preamble */

static int port_fd = -1;
static int modem_bits;
static unsigned char frame[12];
static struct timespec opened;

int open(const char *path, int flags, ...) {
  static int (*real_open)(const char *, int, ...);
  if (real_open == NULL)
    real_open = dlsym(RTLD_NEXT, "open");
  va_list args;
  va_start(args, flags);
  mode_t mode = (flags & (O_CREAT | O_TMPFILE)) ? va_arg(args, mode_t) : 0;
  va_end(args);
  const char *name = getenv("ECU_PORT");
  if (name == NULL || strcmp(path, name) != 0)
    return real_open(path, flags, mode);
  const char *frame_file = getenv("ECU_FRAME");
  FILE *f = frame_file ? fopen(frame_file, "r") : NULL;
  int count = 0;
  unsigned int value;
  while (f != NULL && count < 12 && fscanf(f, " %u%*[ ,;\t\r\n]", &value) == 1)
    frame[count++] = (unsigned char)value;
  if (f != NULL)
    fclose(f);
  if (count != 12) {
    fprintf(stderr, "ecu stand-in: ECU_FRAME must name a file of twelve byte values\n");
    return -1;
  }
  int master = posix_openpt(O_RDWR | O_NOCTTY);
  if (master < 0 || grantpt(master) != 0 || unlockpt(master) != 0)
    return -1;
  int fd = real_open(ptsname(master), flags | O_NOCTTY);
  if (fd >= 0) {
    port_fd = fd;
    modem_bits = 0;
    clock_gettime(CLOCK_MONOTONIC, &opened);
  }
  return fd;
}

int close(int fd) {
  static int (*real_close)(int);
  if (real_close == NULL)
    real_close = dlsym(RTLD_NEXT, "close");
  if (fd == port_fd)
    port_fd = -1;
  return real_close(fd);
}

/* The line level at this instant. The port opens in the preamble, 23 bit times before a frame. */
static int cts_high(void) {
  struct timespec now;
  clock_gettime(CLOCK_MONOTONIC, &now);
  double ms = (now.tv_sec - opened.tv_sec) * 1000.0 + (now.tv_nsec - opened.tv_nsec) / 1e6;
  long bit = ((long)(ms / BIT_MS) + 147) % FRAME_BITS;
  if (bit < 15)
    return 0;
  if (bit >= 147)
    return 1;
  long n = (bit - 15) / 11, slot = (bit - 15) % 11;
  if (slot == 0)
    return 0;           /* start bit */
  if (slot >= 9)
    return 1;           /* stop bits */
  return (frame[n] >> (slot - 1)) & 1;
}

int ioctl(int fd, unsigned long request, ...) {
  static int (*real_ioctl)(int, unsigned long, ...);
  if (real_ioctl == NULL)
    real_ioctl = dlsym(RTLD_NEXT, "ioctl");
  va_list args;
  va_start(args, request);
  void *arg = va_arg(args, void *);
  va_end(args);
  if (fd != port_fd || port_fd < 0)
    return real_ioctl(fd, request, arg);
  switch (request) {
  case TIOCMGET:
    *(int *)arg = modem_bits | (cts_high() ? TIOCM_CTS : 0);
    return 0;
  case TIOCMSET:
    modem_bits = *(int *)arg & (TIOCM_DTR | TIOCM_RTS);
    return 0;
  case TIOCMBIS:
    modem_bits |= *(int *)arg & (TIOCM_DTR | TIOCM_RTS);
    return 0;
  case TIOCMBIC:
    modem_bits &= ~*(int *)arg;
    return 0;
  default:
    return real_ioctl(fd, request, arg);
  }
}
