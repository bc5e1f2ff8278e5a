/* Stand-in for the Windows system library winmm.dll, for the client's
   `Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA"` (DalneNix/modFunction.vb,
   also linked into the Management). Mono has no Windows DLLs; built as libwinmm.so beside the
   exes, Mono loads it for "winmm.dll". There is no MCI sound device here: each command
   (open/play/close of the sound effects and alarm files) is accepted and plays nothing. */
#include <stdint.h>

/* mciSendStringA(command, returnString, returnLength, hwndCallback), VB's Integer = 32 bits. */
int32_t mciSendStringA(const char *lpstrCommand, char *lpstrReturnString, int32_t uReturnLength, int32_t hwndCallback)
{
    (void)lpstrCommand; (void)lpstrReturnString; (void)uReturnLength; (void)hwndCallback;
    return 0;
}
