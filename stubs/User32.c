/* Replacement for Windows' User32 FindWindowA, built into libUser32.so beside the exe so that Mono
 * finds "User32" here. It looks at the top-level X windows: the first whose WM_CLASS class equals
 * lpClassName and whose name equals lpWindowName (either may be NULL: any), else 0. */
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <stdint.h>
#include <string.h>

intptr_t FindWindowA(const char *lpClassName, const char *lpWindowName)
{
    Display *display = XOpenDisplay(NULL);
    Window root, parent, *children = NULL, found = 0;
    unsigned int count = 0;
    if (!display)
        return 0;
    XQueryTree(display, DefaultRootWindow(display), &root, &parent, &children, &count);
    for (unsigned int i = 0; i < count && !found; i++) {
        XClassHint hint = {NULL, NULL};
        char *name = NULL;
        int classOk = !lpClassName;
        int nameOk = !lpWindowName;
        if (!classOk && XGetClassHint(display, children[i], &hint))
            classOk = hint.res_class && strcmp(hint.res_class, lpClassName) == 0;
        if (!nameOk && XFetchName(display, children[i], &name))
            nameOk = name && strcmp(name, lpWindowName) == 0;
        if (classOk && nameOk)
            found = children[i];
        if (hint.res_name) XFree(hint.res_name);
        if (hint.res_class) XFree(hint.res_class);
        if (name) XFree(name);
    }
    if (children)
        XFree(children);
    XCloseDisplay(display);
    return (intptr_t)found;
}
