/* Stand-in for Windows' user32.dll under Mono on X11: libuser32.so, found through LD_LIBRARY_PATH,
   with the two functions that Module1 imports. GetCursorPos gives the pointer on the screen
   (XQueryPointer on the root window); GetWindowRect gives the screen rectangle of a window, whose id
   is what Mono's Control.Handle returns (XGetWindowAttributes, XTranslateCoordinates to the root).
   Build: gcc -shared -fPIC -o libuser32.so user32.c -lX11 */
#include <X11/Xlib.h>

typedef struct { int x, y; } POINT;
typedef struct { int left, top, right, bottom; } RECT;

static Display *display(void)
{
    static Display *d;
    if (!d)
        d = XOpenDisplay(NULL);
    return d;
}

int GetCursorPos(POINT *point)
{
    Display *d = display();
    Window root, child;
    int x, y, wx, wy;
    unsigned int mask;

    if (!d || !XQueryPointer(d, DefaultRootWindow(d), &root, &child, &x, &y, &wx, &wy, &mask))
        return 0;
    point->x = x;
    point->y = y;
    return 1;
}

int GetWindowRect(int hwnd, RECT *rect)
{
    Display *d = display();
    XWindowAttributes attributes;
    Window child;
    int x, y;

    if (!d || !XGetWindowAttributes(d, (Window)(unsigned int)hwnd, &attributes) ||
        !XTranslateCoordinates(d, (Window)(unsigned int)hwnd, DefaultRootWindow(d), 0, 0, &x, &y, &child))
        return 0;
    rect->left = x;
    rect->top = y;
    rect->right = x + attributes.width;
    rect->bottom = y + attributes.height;
    return 1;
}
