/*
 * Stand-in for the three functions of Windows' user32.dll that GarroTor's process page calls
 * to bring a window to the front, working on X11. Mono loads it as libuser32.so from beside
 * GarroTor.exe. A window handle is the X window's id; 0 means no window.
 */
#include <string.h>
#include <X11/Xlib.h>
#include <X11/Xutil.h>

static Display *display;

static Display *open_display(void)
{
    if (!display)
        display = XOpenDisplay(NULL);
    return display;
}

/* Searches w and the windows below it (a window manager puts each top-level window inside a
   frame of its own) for one titled caption, of the class className unless that is NULL. */
static Window find_in(Window w, const char *className, const char *caption, int depth)
{
    char *name = NULL;
    int found = 0;
    if (XFetchName(display, w, &name) && name) {
        found = strcmp(name, caption) == 0;
        XFree(name);
    }
    if (found && className) {
        XClassHint hint = { NULL, NULL };
        found = XGetClassHint(display, w, &hint) && hint.res_class && strcmp(hint.res_class, className) == 0;
        if (hint.res_name) XFree(hint.res_name);
        if (hint.res_class) XFree(hint.res_class);
    }
    if (found)
        return w;
    Window root, parent, *children = NULL, result = 0;
    unsigned int count = 0;
    if (depth > 0 && XQueryTree(display, w, &root, &parent, &children, &count)) {
        for (unsigned int i = 0; i < count && !result; i++)
            result = find_in(children[i], className, caption, depth - 1);
        if (children) XFree(children);
    }
    return result;
}

int FindWindow(const char *className, const char *caption)
{
    if (!caption || !open_display())
        return 0;
    return (int)find_in(DefaultRootWindow(display), className, caption, 2);
}

int ShowWindowAsync(int hWnd, int nCmdShow)
{
    if (!hWnd || !open_display())
        return 0;
    if (nCmdShow == 9) /* SW_RESTORE */
        XMapRaised(display, (Window)hWnd);
    XFlush(display);
    return 1;
}

int SetForegroundWindow(int hWnd)
{
    if (!hWnd || !open_display())
        return 0;
    XWindowAttributes attributes;
    XRaiseWindow(display, (Window)hWnd);
    if (XGetWindowAttributes(display, (Window)hWnd, &attributes) && attributes.map_state == IsViewable)
        XSetInputFocus(display, (Window)hWnd, RevertToParent, CurrentTime);
    XFlush(display);
    return 1;
}
