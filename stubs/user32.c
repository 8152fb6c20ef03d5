/* Stand-in for the Windows library user32.dll: the four window calls that dock the job
   windows. Built as libuser32.so, which Mono loads for the program's Declares. There are no
   windows to move here, so each call only answers with a success value. */
#include <stdint.h>

intptr_t SetParent(intptr_t child, intptr_t new_parent) { return new_parent ? new_parent : 1; }
intptr_t GetDesktopWindow(void) { return 1; }
int ShowWindow(intptr_t window, int command) { return 1; }
int SendMessage(intptr_t window, int message, int wparam, int lparam) { return 0; }
