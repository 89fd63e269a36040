/* Stand-in for user32's ExitWindowsEx (ShutDownModule), for Mono on Linux. It shuts nothing down:
   it prints what it was asked and reports success. */
#include <stdio.h>

int ExitWindowsEx(unsigned flags, unsigned reserved)
{
    static const char *action[] = { "logoff", "shutdown", "reboot", "reboot" };
    printf("ExitWindowsEx: %s%s (flags %u)\n", action[flags & 3], flags & 4 ? ", forced" : "", flags);
    fflush(stdout);
    return 1;
}
