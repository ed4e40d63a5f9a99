/* Stand-in for the Windows DLL user32 under Mono, which loads libuser32.so from the program's
 * folder in its place. Only the functions that run on Linux are here; nothing is powered off and
 * no global hotkey exists on this side: each call says what it was asked. */
#include <stdio.h>
#include <unistd.h>

int RegisterHotKey(void *hWnd, int id, unsigned int fsModifiers, unsigned int vk)
{
    fprintf(stderr, "user32 stand-in: RegisterHotKey id=%d modifiers=%u key=%u\n", id, fsModifiers, vk);
    return 1;
}

int UnregisterHotKey(void *hWnd, int id)
{
    fprintf(stderr, "user32 stand-in: UnregisterHotKey id=%d\n", id);
    return 1;
}

/* No window of another program can be in front here. */
void *GetForegroundWindow(void)
{
    return NULL;
}

unsigned int GetWindowThreadProcessId(void *hWnd, unsigned int *lpdwProcessId)
{
    if (lpdwProcessId)
        *lpdwProcessId = (unsigned int)getpid();
    return 0;
}

int ExitWindowsEx(unsigned int uFlags, unsigned int dwReason)
{
    fprintf(stderr, "user32 stand-in: ExitWindowsEx flags=%u reason=%u (nothing is powered off)\n", uFlags, dwReason);
    return 1;
}
