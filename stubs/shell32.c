/* Stand-in for Windows' shell32 SHGetFileInfoA, which IconExtractor calls: not the shell's real
   icons. With SHGFI_ICON it hands back a blank icon (a libgdiplus bitmap, which Mono's
   Icon.FromHandle takes) of 16 pixels with SHGFI_SMALLICON, else 32. Like the shell, it gives 0
   and no icon for a path that does not exist. */
#include <stddef.h>
#include <unistd.h>

#define SHGFI_ICON 0x100
#define SHGFI_SMALLICON 0x1
#define PixelFormat32bppARGB 0x26200A

typedef struct {
    void *hIcon;
    int iIcon;
    int dwAttributes;
    char szDisplayName[260];
    char szTypeName[80];
} SHFILEINFO;

extern int GdipCreateBitmapFromScan0(int width, int height, int stride, int format, void *scan0, void **bitmap);

long SHGetFileInfoA(const char *pszPath, int dwFileAttributes, SHFILEINFO *psfi, int cbFileInfo, int uFlags)
{
    int intSize = (uFlags & SHGFI_SMALLICON) ? 16 : 32;
    void *bitmap = NULL;
    if (psfi == NULL || !(uFlags & SHGFI_ICON) || pszPath == NULL || access(pszPath, F_OK) != 0) return 0;
    if (GdipCreateBitmapFromScan0(intSize, intSize, 0, PixelFormat32bppARGB, NULL, &bitmap) != 0) return 0;
    psfi->hIcon = bitmap;
    return 1;
}
