/* Stand-in for the Windows library user32, built into libuser32.so: the three functions that Base
 * declares, for the capture windows of the avicap32 stand-in (avicap32.c). A window takes messages
 * until it is destroyed; WM_CAP_DRIVER_CONNECT succeeds only for a device that cameras.h lists. */
#include "cameras.h"

#define WM_CAP 0x400
#define WM_CAP_DRIVER_CONNECT (WM_CAP + 10)
#define MAX_DESTROYED 4096

static int destroyed[MAX_DESTROYED];
static int destroyed_count = 0;

static int is_destroyed(int hwnd)
{
    int i;

    for (i = 0; i < destroyed_count; i++)
        if (destroyed[i] == hwnd)
            return 1;
    return 0;
}

int SendMessageA(int hwnd, int wMsg, int wParam, int lParam)
{
    if (is_destroyed(hwnd))
        return 0;
    if (wMsg == WM_CAP_DRIVER_CONNECT)
        return camera_name(wParam, NULL, 0);
    return 1;
}

int SetWindowPos(int hwnd, int hWndInsertAfter, int x, int y, int cx, int cy, int wFlags)
{
    return !is_destroyed(hwnd);
}

int DestroyWindow(int hndw)
{
    if (is_destroyed(hndw) || destroyed_count == MAX_DESTROYED)
        return 0;
    destroyed[destroyed_count++] = hndw;
    return 1;
}
