/* Stand-in for kernel32's Sleep, which GetData declares for the 15 s pause of Calibrate Output's
 * Auto Zero and Auto Span; it takes a 32-bit DWORD. Built as libkernel32.so, where Mono looks for
 * "kernel32". */
#include <time.h>

void Sleep(unsigned int milliseconds)
{
    struct timespec ts = { milliseconds / 1000, (milliseconds % 1000) * 1000000L };
    while (nanosleep(&ts, &ts) != 0) { }
}
