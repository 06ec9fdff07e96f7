/*
 * Stand-in for the three Win32 screen functions that Form1 declares: user32 GetDesktopWindow and
 * GetDC, and gdi32 GetPixel. Windows DLLs can't be had here, so src/App.config maps both names to
 * this library, which reads the real pixels of the X screen through Xlib.
 */
#include <stdint.h>
#include <X11/Xlib.h>
#include <X11/Xutil.h>

#define CLR_INVALID 0xFFFFFFFF

static Display *display;

static Display *open_display(void)
{
    if (display == NULL)
        display = XOpenDisplay(NULL);
    return display;
}

/* The desktop window is the X root window. */
intptr_t GetDesktopWindow(void)
{
    Display *d = open_display();
    return d == NULL ? 0 : (intptr_t)DefaultRootWindow(d);
}

/* A null window stands for the whole screen; the handle is the X drawable to read from. */
intptr_t GetDC(intptr_t hwnd)
{
    return hwnd != 0 ? hwnd : GetDesktopWindow();
}

/* One channel of an X pixel, scaled to 0-255 by the visual's mask for that channel. */
static unsigned int channel(unsigned long pixel, unsigned long mask)
{
    if (mask == 0)
        return 0;
    while ((mask & 1) == 0) {
        mask >>= 1;
        pixel >>= 1;
    }
    return (unsigned int)((pixel & mask) * 255 / mask);
}

/* The pixel at (x, y) as a COLORREF (0x00BBGGRR), or CLR_INVALID outside the drawable. */
uint32_t GetPixel(intptr_t hdc, int x, int y)
{
    Display *d = open_display();
    XWindowAttributes attributes;
    XImage *image;
    unsigned long pixel;
    uint32_t colorref;

    if (d == NULL || hdc == 0 || !XGetWindowAttributes(d, (Window)hdc, &attributes))
        return CLR_INVALID;
    if (x < 0 || y < 0 || x >= attributes.width || y >= attributes.height)
        return CLR_INVALID;
    image = XGetImage(d, (Window)hdc, x, y, 1, 1, AllPlanes, ZPixmap);
    if (image == NULL)
        return CLR_INVALID;
    pixel = XGetPixel(image, 0, 0);
    colorref = channel(pixel, attributes.visual->red_mask)
        | channel(pixel, attributes.visual->green_mask) << 8
        | channel(pixel, attributes.visual->blue_mask) << 16;
    XDestroyImage(image);
    return colorref;
}
