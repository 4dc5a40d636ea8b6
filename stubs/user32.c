/* Stand-in for Windows' user32, for running VIC20PrgGen under Mono (not part of the program).
   Only the entry points src/Constants.vb declares: scroll positions are remembered per window and
   bar, messages are accepted and do nothing. Mono finds it through the dllmap in src/App.config.
   Build: gcc -shared -fPIC -o libuser32stub.so user32.c (src/VIC20PrgGen.vbproj does this). */
#include <stdint.h>

#define MAX_BARS 256

static struct { intptr_t hwnd; int bar; int pos; } bars[MAX_BARS];
static int used;

static int *find(intptr_t hwnd, int bar)
{
    int i;
    for (i = 0; i < used; i++)
        if (bars[i].hwnd == hwnd && bars[i].bar == bar)
            return &bars[i].pos;
    if (used == MAX_BARS)
        used = 0;
    bars[used].hwnd = hwnd;
    bars[used].bar = bar;
    bars[used].pos = 0;
    return &bars[used++].pos;
}

int GetScrollPos(intptr_t hwnd, int bar)
{
    return *find(hwnd, bar);
}

/* Returns the previous position, as user32 does. */
int SetScrollPos(intptr_t hwnd, int bar, int pos, int redraw)
{
    int *p = find(hwnd, bar);
    int old = *p;
    (void)redraw;
    *p = pos;
    return old;
}

int PostMessageA(intptr_t hwnd, int msg, intptr_t wparam, intptr_t lparam)
{
    (void)hwnd; (void)msg; (void)wparam; (void)lparam;
    return 1;
}

/* EM_SETTABSTOPS (0xCB) reports success; other messages return 0. */
intptr_t SendMessageA(intptr_t hwnd, int msg, intptr_t wparam, intptr_t lparam)
{
    (void)hwnd; (void)wparam; (void)lparam;
    return msg == 0xCB;
}
