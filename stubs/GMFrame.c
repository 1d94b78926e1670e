/* Stand-in for GoldMine's main window: a top-level X window of class GMFrame titled "GoldMine",
 * shown until the program is ended. */
#include <X11/Xlib.h>
#include <X11/Xutil.h>
#include <stdio.h>

int main(void)
{
    Display *display = XOpenDisplay(NULL);
    XClassHint hint = {"goldmine", "GMFrame"};
    XEvent event;
    if (!display) {
        fprintf(stderr, "GMFrame: cannot open display\n");
        return 1;
    }
    Window window = XCreateSimpleWindow(display, DefaultRootWindow(display), 0, 0, 320, 200, 0, 0,
                                        WhitePixel(display, DefaultScreen(display)));
    XSetClassHint(display, window, &hint);
    XStoreName(display, window, "GoldMine");
    XMapWindow(display, window);
    XFlush(display);
    for (;;)
        XNextEvent(display, &event);
}
