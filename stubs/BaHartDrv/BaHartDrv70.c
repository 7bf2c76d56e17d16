/* Stand-in for the tick function of BaHartDrv70.dll (Mono loads libBaHartDrv70.so): the
 * milliseconds since the machine started, wrapping at 2^32 like the Windows call. */
#include <stdint.h>
#include <time.h>

uint32_t timeGetTime(void) {
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return (uint32_t)((uint64_t)t.tv_sec * 1000u + (uint64_t)t.tv_nsec / 1000000u);
}
