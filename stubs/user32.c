/* Stand-in for Windows' user32.dll, which Mono cannot load: only GetKeyboardState, the one
   function PONG.KeyBoardState calls. Built as libuser32.so beside App.exe, where Mono finds it
   for DllImport("user32"). It fills the 256-entry virtual-key table from the X server's
   keymap: bit 0x80 of a key's byte is set while that key is held down. Letters, digits and the
   arrow keys are mapped; every other entry stays 0. */
#include <string.h>
#include <X11/Xlib.h>
#include <X11/keysym.h>

static Display *display;

static void set_key(unsigned char *table, const char *keymap, int virtual_key, KeySym sym)
{
    KeyCode code = XKeysymToKeycode(display, sym);
    if (code != 0 && (keymap[code / 8] & (1 << (code % 8))))
        table[virtual_key] = 0x80;
}

int GetKeyboardState(unsigned char *table)
{
    char keymap[32];
    int i;
    memset(table, 0, 256);
    if (display == NULL)
        display = XOpenDisplay(NULL);
    if (display == NULL)
        return 0;
    XQueryKeymap(display, keymap);
    for (i = 0; i < 26; i++)
        set_key(table, keymap, 'A' + i, XK_a + i);
    for (i = 0; i < 10; i++)
        set_key(table, keymap, '0' + i, XK_0 + i);
    set_key(table, keymap, 0x25, XK_Left);
    set_key(table, keymap, 0x26, XK_Up);
    set_key(table, keymap, 0x27, XK_Right);
    set_key(table, keymap, 0x28, XK_Down);
    return 1;
}
