/* Stand-in for the Windows video-capture DLL avicap32.dll, built into libavicap32.so: the two
 * functions that Base declares. It drives no camera: it lists the devices of cameras.h and hands
 * out capture window handles, which the user32 stand-in (user32.c) takes messages for. */
#include "cameras.h"

static int next_window = 0x1000;

int capGetDriverDescriptionA(short wDriver, char *lpszName, int cbName, char *lpszVer, int cbVer)
{
    if (!camera_name(wDriver, lpszName, cbName))
        return 0;
    if (lpszVer != NULL && cbVer > 0)
        lpszVer[0] = '\0';
    return 1;
}

int capCreateCaptureWindowA(const char *lpszWindowName, int dwStyle, int x, int y, int nWidth,
                            short nHeight, int hWndParent, int nID)
{
    return next_window++;
}
