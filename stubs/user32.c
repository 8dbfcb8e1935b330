/*
 * user32.c - a Linux stand-in for the two Windows API calls that DalreTix makes to user32
 * (FindWindowA and SendMessageA, used to stop a running encoder tool). This is NOT the
 * Windows API and there are no windows: a "window" is a program that this process started
 * with CreateProcessA from libkernel32.so, and its handle is that program's pid. Built as
 * libuser32.so, linked against libkernel32.so to share its table of started programs.
 */
#include <stdint.h>

#define WM_CLOSE 16

/* From libkernel32.so (see kernel32.c). */
int dalretix_find_started(const char *program);
int dalretix_close_started(int pid);

/* The started program whose path, as the first token of its command line, equals the title
 * ("\" and "/" count as the same); the class is ignored. 0 when none is running. */
int32_t FindWindowA(const char *className, const char *windowName)
{
    (void)className;
    return windowName ? dalretix_find_started(windowName) : 0;
}

/* WM_CLOSE ends that program; every other message does nothing. */
int32_t SendMessageA(int32_t hwnd, int32_t msg, int32_t wParam, int32_t lParam)
{
    (void)wParam;
    (void)lParam;
    if (msg == WM_CLOSE)
        dalretix_close_started(hwnd);
    return 0;
}
