/* Stand-in for Windows' user32 DestroyIcon, which IconExtractor calls: frees an icon that the
   shell32 stand-in (stubs/shell32.c) handed out, a libgdiplus bitmap. */
#include <stddef.h>

extern int GdipDisposeImage(void *image);

int DestroyIcon(void *hIcon)
{
    return hIcon != NULL && GdipDisposeImage(hIcon) == 0;
}
