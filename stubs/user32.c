/* Stand-in for the Windows user32 library, built as libuser32.so beside the programs: the four
 * window-manager calls that the project declares. No window of the CAD exists on this machine, so
 * FindWindowA finds none, and the calls that act on a window report that nothing was done. */
#include <stddef.h>

int FindWindowA(const char *class_name, const char *window_name)
{
    (void)class_name;
    (void)window_name;
    return 0;
}

int SetForegroundWindow(int hwnd)
{
    (void)hwnd;
    return 0;
}

int SetWindowLongA(int hwnd, int index, int new_long)
{
    (void)hwnd;
    (void)index;
    (void)new_long;
    return 0;
}

int SetWindowPos(int hwnd, int after, int x, int y, int cx, int cy, int flags)
{
    (void)hwnd;
    (void)after;
    (void)x;
    (void)y;
    (void)cx;
    (void)cy;
    (void)flags;
    return 1;
}
