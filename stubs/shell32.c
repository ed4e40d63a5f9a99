/* Stand-in for the Windows DLL shell32 under Mono, which loads libshell32.so from the program's
 * folder in its place. SHGetFileInfo gives a plain 16x16 icon, a folder or a page, as Mono takes an
 * HICON: a libgdiplus bitmap that Icon.FromHandle accepts. */
#include <sys/stat.h>
#include <stddef.h>

typedef struct { void *hIcon; } SHFILEINFO;
extern int GdipCreateBitmapFromScan0(int width, int height, int stride, int format, void *scan0, void **bitmap);
extern int GdipBitmapSetPixel(void *bitmap, int x, int y, unsigned int argb);

void *SHGetFileInfo(const char *pszPath, unsigned int attributes, SHFILEINFO *psfi, unsigned int cbFileInfo, unsigned int uFlags)
{
    struct stat st;
    void *bmp = NULL;
    if (pszPath == NULL || stat(pszPath, &st) != 0)
        return NULL;
    if (GdipCreateBitmapFromScan0(16, 16, 0, 0x26200A /* 32bpp ARGB */, NULL, &bmp) != 0)
        return NULL;
    int dir = S_ISDIR(st.st_mode);
    for (int y = 0; y < 16; y++)
        for (int x = 0; x < 16; x++) {
            int edge = (x == 2 || x == 13 || y == 1 || y == 14);
            int inside = x >= 2 && x <= 13 && y >= 1 && y <= 14;
            unsigned int c = 0;
            if (inside)
                c = edge ? 0xFF606060 : (dir ? 0xFFF0C040 : 0xFFFFFFFF);
            GdipBitmapSetPixel(bmp, x, y, c);
        }
    psfi->hIcon = bmp;
    return (void *)1;
}
