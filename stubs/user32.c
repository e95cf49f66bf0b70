/* Stand-in for Windows' user32: the four system-menu calls that Settings.DisableCloseButton
 * makes. There is no window manager menu under Mono here, so each window's system menu is
 * only a count of items (Restore, Move, Size, Minimize, Maximize, separator, Close) that
 * RemoveMenu lowers; DrawMenuBar has nothing to draw. Built into libuser32.so by the build. */
#include <stdint.h>

#define MENUS 64
#define ITEMS 7

static void *owner[MENUS];
static int count[MENUS];

void *GetSystemMenu(void *hWnd, int bRevert)
{
    int i;
    for (i = 0; i < MENUS && owner[i] && owner[i] != hWnd; i++)
        ;
    if (i == MENUS) return 0;
    if (!owner[i] || bRevert) {
        owner[i] = hWnd;
        count[i] = ITEMS;
    }
    return bRevert ? 0 : (void *)(intptr_t)(i + 1);
}

int GetMenuItemCount(void *hMenu)
{
    intptr_t i = (intptr_t)hMenu - 1;
    return (i >= 0 && i < MENUS && owner[i]) ? count[i] : -1;
}

intptr_t RemoveMenu(void *hMenu, int nPosition, unsigned int wFlags)
{
    intptr_t i = (intptr_t)hMenu - 1;
    (void)wFlags;
    if (i < 0 || i >= MENUS || !owner[i] || nPosition < 0 || nPosition >= count[i]) return 0;
    count[i]--;
    return 1;
}

int DrawMenuBar(void *hWnd)
{
    return hWnd != 0;
}
