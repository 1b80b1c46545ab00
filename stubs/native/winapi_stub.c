/* Stand-in for user32.dll and winmm.dll on Mono (mapped by dllmap): every entry point the program
   declares answers 0 and does nothing. */
#include <stdint.h>

void *SendMessageW(void *hWnd, uint32_t msg, void *wParam, void *lParam) { return 0; }
void *SendMessageA(void *hWnd, uint32_t msg, void *wParam, void *lParam) { return 0; }
void *SendMessage(void *hWnd, uint32_t msg, void *wParam, void *lParam) { return 0; }
void mouse_event(int32_t flags, int32_t dx, int32_t dy, int32_t buttons, uintptr_t extra) { }
int32_t IsIconic(void *hWnd) { return 0; }
int32_t ShowWindow(void *hWnd, int32_t nCmdShow) { return 0; }
int32_t waveOutGetNumDevs(void) { return 0; }
