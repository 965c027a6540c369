/* Stand-in for Windows' user32.dll, built as libuser32.so: the session is not ended here.
   ExitWindowsEx writes its flags to standard error and reports success. */
#include <stdio.h>

int ExitWindowsEx(unsigned flags, unsigned reason) {
    (void)reason;
    fprintf(stderr, "ExitWindowsEx %u\n", flags);
    return 1;
}
