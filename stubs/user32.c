/*
 * Stand-in for Windows' user32.dll, which this machine can't have. It holds the three calls that
 * Calculatina makes (FlashWindowEx and SetFocus from MainForm and FrmExcel, SendMessage from
 * ModifyProgressBarColor) as a plain window manager that does nothing with them and answers 0.
 * Stubs.vbproj builds it into libuser32.so, which every build copies beside Calculatina.exe,
 * where Mono looks for "user32.dll".
 */
#include <stdint.h>

typedef struct {
    uint32_t cbSize;
    void *hwnd;
    uint32_t dwFlags;
    uint32_t uCount;
    uint32_t dwTimeout;
} FLASHWINFO;

int FlashWindowEx(FLASHWINFO *pfwi)
{
    (void)pfwi;
    return 0;
}

int SetFocus(int hwnd)
{
    (void)hwnd;
    return 0;
}

intptr_t SendMessage(void *hwnd, int msg, intptr_t wParam, intptr_t lParam)
{
    (void)hwnd;
    (void)msg;
    (void)wParam;
    (void)lParam;
    return 0;
}
