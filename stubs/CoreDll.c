/* Stand-in for CoreDll.dll, the system library of the Windows CE device, which this machine
 * lacks. It exports the three calls that TouchWatch declares; each writes one line to standard
 * error saying what the device would do, with the arguments it got, and returns success.
 * Built into libCoreDll.so, which Mono loads for CoreDll.dll through LD_LIBRARY_PATH. */
#include <stdio.h>

/* LED number, off (0), on (1) or blink (2), and the cycle times, as the device takes them */
struct NLED_SETTINGS_INFO {
    int LedNum, OffOnBlink, TotalCycleTime, OnTime, OffTime, MetaCycleOn, MetaCycleOff;
};

int PlaySound(const char *sound, void *module, int flags)
{
    fprintf(stderr, "CoreDll: PlaySound plays %s (flags 0x%x)\n", sound, flags);
    return 1;
}

int NLedSetDevice(int deviceId, const struct NLED_SETTINGS_INFO *info)
{
    static const char *state[] = {"off", "on", "blink"};
    fprintf(stderr, "CoreDll: NLedSetDevice switches LED %d %s\n", info->LedNum, state[info->OffOnBlink % 3]);
    return 1;
}

void SystemIdleTimerReset(void)
{
    fprintf(stderr, "CoreDll: SystemIdleTimerReset resets the idle timer, the device stays on\n");
}
