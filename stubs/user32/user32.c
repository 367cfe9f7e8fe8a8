/* Stand-in for the two user32.dll functions that frmEQF_Load calls, for Mono off Windows
   (built as libuser32.so by EQfiltering.vbproj). Raising a window is left to the X window
   manager, so both only report success. */
#include <stdint.h>

int SetForegroundWindow(intptr_t handle) { return 1; }

int BringWindowToTop(intptr_t hwnd) { return 1; }
