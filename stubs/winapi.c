/* Stand-in for the Windows DLL calls of src/Tuner.vb, built into libkernel32.so and libUser32.so.
   Beep: this machine has no speaker, so it only waits for the tone's duration, as the real call does.
   ShowWindow: there are no Windows consoles here to hide; it reports the window as not shown before. */
#include <unistd.h>

int Beep(int freq_hz, int duration_ms) { usleep(duration_ms * 1000); return 1; }

int ShowWindow(int window_handle, int cmd_show) { return 0; }
