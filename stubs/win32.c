/*
 * Stand-in for the Windows DLLs that DIRT calls through P/Invoke (user32.dll and gdi32.dll),
 * which do not exist under Mono on Linux. src/App.config maps DIRT's DllImports here.
 *   GetAsyncKeyState     key state read from X11 (Shift and Space), high bit set while down
 *   GetInputState        nonzero while a key or a mouse button is down
 *   AddFontMemResourceEx registers the font bytes with fontconfig for this process
 *   BitBlt               not defined here: it is found in libgdiplus, which this library links
 */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <unistd.h>
#include <X11/Xlib.h>
#include <X11/keysym.h>
#include <fontconfig/fontconfig.h>

#define VK_SHIFT 0x10
#define VK_SPACE 0x20

static Display *display;

static int keymap(char keys[32])
{
    if (!display && !(display = XOpenDisplay(NULL)))
        return 0;
    XQueryKeymap(display, keys);
    return 1;
}

static int keysym_down(const char keys[32], KeySym sym)
{
    KeyCode code = XKeysymToKeycode(display, sym);
    return code && (keys[code / 8] & (1 << (code % 8)));
}

short GetAsyncKeyState(int vKey)
{
    char keys[32];
    int down = 0;

    if (!keymap(keys))
        return 0;
    switch (vKey) {
    case VK_SHIFT:
        down = keysym_down(keys, XK_Shift_L) || keysym_down(keys, XK_Shift_R);
        break;
    case VK_SPACE:
        down = keysym_down(keys, XK_space);
        break;
    }
    return down ? (short)0x8000 : 0;
}

int GetInputState(void)
{
    char keys[32];
    Window root, child;
    int rx, ry, wx, wy, i;
    unsigned int mask = 0;

    if (!keymap(keys))
        return 0;
    for (i = 0; i < 32; i++)
        if (keys[i])
            return 1;
    XQueryPointer(display, DefaultRootWindow(display), &root, &child, &rx, &ry, &wx, &wy, &mask);
    return (mask & (Button1Mask | Button2Mask | Button3Mask | Button4Mask | Button5Mask)) != 0;
}

void *AddFontMemResourceEx(void *pbFont, uint32_t cbFont, void *pdv, uint32_t *pcFonts)
{
    static intptr_t handles;
    char path[] = "/tmp/dirtfontXXXXXX";
    int fd, count = 0;
    FcPattern *face;

    (void)pdv;
    if (!pbFont || !cbFont || (fd = mkstemp(path)) < 0)
        return NULL;
    if (write(fd, pbFont, cbFont) != (ssize_t)cbFont) {
        close(fd);
        unlink(path);
        return NULL;
    }
    close(fd);
    face = FcFreeTypeQuery((const FcChar8 *)path, 0, NULL, &count);
    if (!face || !FcConfigAppFontAddFile(NULL, (const FcChar8 *)path)) {
        if (face)
            FcPatternDestroy(face);
        unlink(path);
        return NULL;
    }
    FcPatternDestroy(face);
    if (pcFonts)
        *pcFonts = (uint32_t)count;
    return (void *)++handles;
}
