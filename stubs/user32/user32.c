/* Stand-in for the Windows user32 DLL, which cannot be had off Windows. It holds only the calls
 * that FrmMonitorOffandLock declares. It keeps a table of registered hotkeys and refuses a
 * combination (modifiers + key) that another window or id already holds, as Windows does when
 * another program owns it. Every call that reaches it is recorded as one line, appended to the
 * file that USER32_LOG names, or written to stderr where it is not set. Nothing is sent to a
 * display: the monitor stays on and the workstation stays unlocked. */
#include <stdarg.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>

#define MAX_HOTKEYS 64

struct hotkey { void *hwnd; int id; int modifiers; int key; };
static struct hotkey hotkeys[MAX_HOTKEYS];
static int hotkey_count;

static void record(const char *format, ...)
{
    const char *path = getenv("USER32_LOG");
    FILE *out = path && *path ? fopen(path, "a") : NULL;
    va_list args;
    va_start(args, format);
    vfprintf(out ? out : stderr, format, args);
    va_end(args);
    fputc('\n', out ? out : stderr);
    if (out)
        fclose(out);
}

int RegisterHotKey(void *hwnd, int id, int modifiers, int key)
{
    int i, ok = hotkey_count < MAX_HOTKEYS;
    for (i = 0; i < hotkey_count; i++)
        if (hotkeys[i].modifiers == modifiers && hotkeys[i].key == key)
            ok = 0;
    if (ok)
        hotkeys[hotkey_count++] = (struct hotkey){ hwnd, id, modifiers, key };
    record("RegisterHotKey hwnd=%p id=%d modifiers=%d key=%d %s", hwnd, id, modifiers, key,
           ok ? "registered" : "refused");
    return ok;
}

int UnregisterHotKey(void *hwnd, int id)
{
    int i, found = 0;
    for (i = 0; i < hotkey_count; i++)
        if (hotkeys[i].hwnd == hwnd && hotkeys[i].id == id) {
            hotkeys[i--] = hotkeys[--hotkey_count];
            found = 1;
        }
    record("UnregisterHotKey hwnd=%p id=%d %s", hwnd, id, found ? "released" : "not registered");
    return found;
}

int SendMessage(int hwnd, int message, int wparam, int lparam)
{
    record("SendMessage hwnd=%d message=0x%X wParam=0x%X lParam=%d", hwnd, message, wparam, lparam);
    return 0;
}

int64_t LockWorkStation(void)
{
    record("LockWorkStation");
    return 1;
}
