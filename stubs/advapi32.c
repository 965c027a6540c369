/* Stand-in for Windows' advapi32.dll, built as libadvapi32.so: there are no process tokens here.
   The three calls that clsShutdown.AdjustToken makes succeed. */

int OpenProcessToken(void *process, unsigned access, void **token) {
    (void)process; (void)access;
    if (token) *token = (void *)1;
    return 1;
}

int LookupPrivilegeValueA(const char *system, const char *name, long long *luid) {
    (void)system; (void)name;
    if (luid) *luid = 19;
    return 1;
}

int AdjustTokenPrivileges(void *token, int disable_all, void *state, unsigned len, void *previous, void *ret_len) {
    (void)token; (void)disable_all; (void)state; (void)len; (void)previous; (void)ret_len;
    return 1;
}
