/* Stand-in for Windows' dwmapi.dll (Desktop Window Manager), which does not exist under Mono.
   UIFramework.Form asks it whether desktop composition is on; this machine has no DWM, so the
   answer is always "composition off", and extending the frame does nothing. */
#include <stdint.h>

typedef struct { int32_t left, right, top, bottom; } MARGINS;

int32_t DwmIsCompositionEnabled(int32_t *enabled)
{
    *enabled = 0;
    return 0;
}

int32_t DwmExtendFrameIntoClientArea(void *hwnd, const MARGINS *margins)
{
    (void)hwnd;
    (void)margins;
    return 0;
}
