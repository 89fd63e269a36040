/* Stand-in for the advapi32 token functions that ShutDownModule declares, for Mono on Linux:
   each succeeds, as for a user who holds the shutdown privilege. */
int OpenProcessToken(int process, int access, int *token)
{
    *token = 1;
    return 1;
}

int LookupPrivilegeValueA(const char *system, const char *name, int *luid)
{
    luid[0] = 19; /* SE_SHUTDOWN_PRIVILEGE */
    luid[1] = 0;
    return 1;
}

int AdjustTokenPrivileges(int token, int disableAll, void *newState, int length, void *previous, int *returnLength)
{
    return 1;
}
