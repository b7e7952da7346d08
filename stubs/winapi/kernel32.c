/* Stand-in for Windows' kernel32.dll: the one function the program calls, GetModuleHandle, which
 * only has to hand the hook a non-zero module handle. */
#include <stdint.h>

intptr_t GetModuleHandle(const void *name) { (void)name; return 1; }
intptr_t GetModuleHandleA(const void *name) { return GetModuleHandle(name); }
intptr_t GetModuleHandleW(const void *name) { return GetModuleHandle(name); }
