/* Stand-in for the three calls that Main_frm declares from Windows' user32 (SetCursorPos,
 * GetCursorPos, mouse_event), which this machine does not have. It does their work on the X
 * display the program runs on (DISPLAY): moves and reads the pointer, and presses and releases
 * a button at the pointer through the XTest extension. Built as User32.dll, with a libuser32.so
 * link, so that Mono finds it by the names the Declares use (see the README). */
#include <X11/Xlib.h>
#include <X11/extensions/XTest.h>

static Display *display(void)
{
    static Display *d;
    if (!d) d = XOpenDisplay(0);
    return d;
}

/* Declare Auto Function SetCursorPos Lib "User32.dll" (ByVal X As Int32, ByVal Y As Int32) As Int64 */
long long SetCursorPos(int x, int y)
{
    Display *d = display();
    if (!d) return 0;
    XWarpPointer(d, None, DefaultRootWindow(d), 0, 0, 0, 0, x, y);
    XFlush(d);
    return 1;
}

/* Declare Auto Function GetCursorPos Lib "User32.dll" (ByRef lpPoint As Point) As Int64 */
long long GetCursorPos(int *point)
{
    Display *d = display();
    Window root, child;
    int x, y, wx, wy;
    unsigned int mask;
    if (!d || !XQueryPointer(d, DefaultRootWindow(d), &root, &child, &x, &y, &wx, &wy, &mask)) return 0;
    point[0] = x;
    point[1] = y;
    return 1;
}

/* Declare Sub mouse_event Lib "user32" (dwFlags, dx, dy, cButtons, dwExtraInfo, all As Integer).
 * The flags are Main_frm's MOUSEEVENTF_ constants; dx and dy move nothing without a move flag. */
void mouse_event(int flags, int dx, int dy, int buttons, int extra)
{
    Display *d = display();
    if (!d) return;
    if (flags & 0x2) XTestFakeButtonEvent(d, 1, True, CurrentTime);
    if (flags & 0x4) XTestFakeButtonEvent(d, 1, False, CurrentTime);
    if (flags & 0x8) XTestFakeButtonEvent(d, 3, True, CurrentTime);
    if (flags & 0x10) XTestFakeButtonEvent(d, 3, False, CurrentTime);
    XFlush(d);
}
