/* Stands in for the user32.dll window calls the camera screens make (SendMessageA, SetWindowPos,
 * DestroyWindow) on capture windows. Built by DorreTra.vbproj into libuser32.so beside
 * DorreTra.exe; the windows themselves live in libavicap32.so (the avicap32 stand-in). */
int cap_window_message(int hwnd, int msg, int wParam, int lParam);
int cap_window_exists(int hwnd);
int cap_window_destroy(int hwnd);

int SendMessageA(int hwnd, int msg, int wParam, int lParam)
{
    return cap_window_message(hwnd, msg, wParam, lParam);
}

int SetWindowPos(int hwnd, int after, int x, int y, int cx, int cy, int flags)
{
    return cap_window_exists(hwnd);
}

int DestroyWindow(int hwnd)
{
    return cap_window_destroy(hwnd);
}
