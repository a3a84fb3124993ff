/* Stand-in for Windows' winmm.dll (the MCI multimedia device layer), which can't be had here.
 * Built into the output folder as libwinmm.so, where Mono finds it for "winmm.dll".
 * It plays nothing: each command sent is written to standard error as one line, the reply buffer
 * is left as it was, and the answer is an MCI error code, as when no such device is open. */
#include <stdio.h>

#define MCIERR_INVALID_DEVICE_NAME 263

int mciSendStringA(const char *command, char *returnString, int returnLength, int hwndCallback)
{
    fprintf(stderr, "mciSendString: %s\n", command ? command : "");
    return MCIERR_INVALID_DEVICE_NAME;
}
