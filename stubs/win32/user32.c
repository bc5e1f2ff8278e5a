/* Stand-in for the Windows system library user32.dll, for the client's
   `Declare ... Lib "user32"` lines (DalneNix/modFunction.vb: FindWindowA, SendMessage, AnimateWindow).
   Mono has no Windows DLLs; built as libuser32.so beside the exes, Mono loads it for "user32".
   Mono's WinForms windows are not Windows windows: no other program's window can be found here,
   so the WM_COPYDATA link between the client and the Management (ProcessSend) needs Windows. */
#include <stdint.h>

/* FindWindowA(class, title): no window of another process can be found here; 0 = not found. */
int32_t FindWindowA(const char *lpClassName, const char *lpWindowName)
{
    (void)lpClassName; (void)lpWindowName;
    return 0;
}

/* SendMessage(hWnd, msg, wParam, lParam): only ever sent to what FindWindowA found, i.e. no window;
   like Windows for an invalid window, nothing is delivered and the result is 0. */
int32_t SendMessage(int32_t hWnd, int32_t wMsg, int32_t wParam, intptr_t lParam)
{
    (void)hWnd; (void)wMsg; (void)wParam; (void)lParam;
    return 0;
}

/* AnimateWindow(hwnd, time, flags): every caller fades a window out (AW_BLEND | AW_HIDE) as it
   closes or hides it; the form is closed or hidden by WinForms right after, so the animation
   itself is left out and the call succeeds (nonzero = TRUE). */
int32_t AnimateWindow(int32_t hwnd, int32_t dwTime, int32_t dwFlags)
{
    (void)hwnd; (void)dwTime; (void)dwFlags;
    return 1;
}
