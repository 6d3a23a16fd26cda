/* Stand-in for the four functions of Windows' user32.dll that the client calls (main's hot keys,
 * Info.showinfo). Mono loads it as libuser32.so from beside CTIclient2.exe. There is no global hot
 * key under X11 here: RegisterHotKey and UnregisterHotKey only report success, GetActiveWindow
 * returns no window and SetActiveWindow does nothing. */
int RegisterHotKey(void *hWnd, int id, int fsModifiers, int vk) { return 1; }
int UnregisterHotKey(void *hWnd, int id) { return 1; }
int GetActiveWindow(void) { return 0; }
int SetActiveWindow(int hWnd) { return 0; }
