/*
 * Stand-in for the modem lines of a serial port. A pseudo-terminal has no DTR or RTS, so the
 * TIOCMGET, TIOCMSET, TIOCMBIS and TIOCMBIC ioctls fail on it with ENOTTY. Preloaded into the
 * program (LD_PRELOAD), this library keeps the DTR and RTS bits of each pty itself and prints
 * every change with the port's name, the COMn entry of the working folder that leads to the pty.
 * Built and preloaded by comports.sh beside it.
 */
#define _GNU_SOURCE
#include <dirent.h>
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stdio.h>
#include <string.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>
#include <unistd.h>

#define MAX_PORTS 64

static struct { dev_t device; int bits; } ports[MAX_PORTS];
static int port_count;

static int *bits_of(dev_t device)
{
    for (int i = 0; i < port_count; i++)
        if (ports[i].device == device)
            return &ports[i].bits;
    if (port_count == MAX_PORTS)
        return NULL;
    ports[port_count].device = device;
    ports[port_count].bits = 0;
    return &ports[port_count++].bits;
}

static void name_of(dev_t device, char *name, size_t size)
{
    struct stat entry_stat;
    struct dirent *entry;
    DIR *folder = opendir(".");

    snprintf(name, size, "pty %u:%u", major(device), minor(device));
    while (folder && (entry = readdir(folder)))
        if (strncmp(entry->d_name, "COM", 3) == 0 && stat(entry->d_name, &entry_stat) == 0 &&
            entry_stat.st_rdev == device) {
            snprintf(name, size, "%s", entry->d_name);
            break;
        }
    if (folder)
        closedir(folder);
}

static void report(dev_t device, int old_bits, int new_bits, int line, const char *line_name)
{
    char name[256];

    if ((old_bits ^ new_bits) & line) {
        name_of(device, name, sizeof name);
        fprintf(stderr, "%s: %s %s\n", name, line_name, (new_bits & line) ? "high" : "low");
    }
}

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    struct stat fd_stat;
    va_list args;
    int *value, *bits, old_bits, result;

    va_start(args, request);
    value = va_arg(args, int *);
    va_end(args);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, value);
    if (result == 0 || errno != ENOTTY || !isatty(fd) || fstat(fd, &fd_stat) != 0 ||
        (request != TIOCMGET && request != TIOCMSET && request != TIOCMBIS && request != TIOCMBIC))
        return result;
    bits = bits_of(fd_stat.st_rdev);
    if (!bits)
        return result;
    old_bits = *bits;
    if (request == TIOCMGET)
        *value = *bits;
    else if (request == TIOCMSET)
        *bits = *value & (TIOCM_DTR | TIOCM_RTS);
    else if (request == TIOCMBIS)
        *bits |= *value & (TIOCM_DTR | TIOCM_RTS);
    else
        *bits &= ~*value;
    report(fd_stat.st_rdev, old_bits, *bits, TIOCM_DTR, "DTR");
    report(fd_stat.st_rdev, old_bits, *bits, TIOCM_RTS, "RTS");
    return 0;
}
