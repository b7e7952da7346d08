/* Stand-in for Windows' user32.dll, so the program's own calls into it run under Mono on Linux.
 * Only the functions the program calls. Input is never really blocked and no key reaches the
 * hook: delivering keys to a low-level hook is Windows' own work. GetLastInputInfo does real
 * work: it reports the X server's last input (XScreenSaverQueryInfo's idle time) on the clock of
 * Mono's Environment.TickCount, so idle and activity can be driven with xdotool. */
#include <stdint.h>
#include <time.h>
#include <X11/Xlib.h>
#include <X11/extensions/scrnsaver.h>

typedef struct { uint32_t cbSize; uint32_t dwTime; } LASTINPUTINFO;

int BlockInput(int block) { (void)block; return 1; }

void keybd_event(uint8_t vk, uint8_t scan, uint32_t flags, uintptr_t extra) { (void)vk; (void)scan; (void)flags; (void)extra; }

int SendMessageA(int hwnd, int msg, int wparam, int lparam) { (void)hwnd; (void)msg; (void)wparam; (void)lparam; return 0; }

intptr_t SendMessageW(intptr_t hwnd, int msg, intptr_t wparam, intptr_t lparam) { (void)hwnd; (void)msg; (void)wparam; (void)lparam; return 0; }

static int hooks;

intptr_t SetWindowsHookEx(int id, void *proc, intptr_t module, unsigned thread) { (void)id; (void)proc; (void)module; (void)thread; return ++hooks; }
intptr_t SetWindowsHookExA(int id, void *proc, intptr_t module, unsigned thread) { return SetWindowsHookEx(id, proc, module, thread); }
intptr_t SetWindowsHookExW(int id, void *proc, intptr_t module, unsigned thread) { return SetWindowsHookEx(id, proc, module, thread); }

intptr_t UnhookWindowsHookEx(intptr_t hook) { return hook != 0; }
intptr_t UnhookWindowsHookExA(intptr_t hook) { return UnhookWindowsHookEx(hook); }
intptr_t UnhookWindowsHookExW(intptr_t hook) { return UnhookWindowsHookEx(hook); }

intptr_t CallNextHookEx(intptr_t hook, int code, intptr_t wparam, intptr_t lparam) { (void)hook; (void)code; (void)wparam; (void)lparam; return 0; }
intptr_t CallNextHookExA(intptr_t hook, int code, intptr_t wparam, intptr_t lparam) { return CallNextHookEx(hook, code, wparam, lparam); }
intptr_t CallNextHookExW(intptr_t hook, int code, intptr_t wparam, intptr_t lparam) { return CallNextHookEx(hook, code, wparam, lparam); }

/* Mono's Environment.TickCount: milliseconds of the monotonic clock. */
static uint32_t tick_count(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return (uint32_t)((uint64_t)ts.tv_sec * 1000 + ts.tv_nsec / 1000000);
}

int GetLastInputInfo(LASTINPUTINFO *info)
{
    static Display *display;
    static XScreenSaverInfo *saver;
    if (info == 0 || info->cbSize != sizeof(LASTINPUTINFO)) return 0;
    if (display == 0 && (display = XOpenDisplay(0)) == 0) return 0;
    if (saver == 0 && (saver = XScreenSaverAllocInfo()) == 0) return 0;
    if (!XScreenSaverQueryInfo(display, DefaultRootWindow(display), saver)) return 0;
    info->dwTime = tick_count() - (uint32_t)saver->idle;
    return 1;
}
