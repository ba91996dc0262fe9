/* Stand-in for Shell32's SHGetFileInfo (not the Windows library): fills hIcon with a plain 16x16
   image made by libgdiplus, a folder (yellow) or a file (white), which Mono's Icon.FromHandle copies;
   and for User32's DestroyIcon, which frees that image. */
#include <stdint.h>
#include <string.h>
#include <sys/stat.h>
typedef struct { void *hIcon; int iIcon; unsigned int dwAttributes; char szDisplayName[256]; char szTypeName[80]; } SHFILEINFO;
extern int GdipCreateBitmapFromScan0(int w, int h, int stride, int format, unsigned char *scan0, void **bitmap);
typedef struct { uint32_t version; void *cb; int noThread, noCodecs; } StartupInput;
extern int GdiplusStartup(uintptr_t *token, const StartupInput *in, void *out);
extern int GdipBitmapSetPixel(void *bitmap, int x, int y, uint32_t argb);
extern int GdipDisposeImage(void *image);
void *SHGetFileInfo(const char *path, unsigned int attrs, SHFILEINFO *psfi, int cb, unsigned int flags)
{
    struct stat st; void *bmp = 0; int x, y; char p[4096] = "";
    if (path) strncpy(p, path, sizeof p - 1);
    for (x = 0; p[x]; x++) if (p[x] == '\\') p[x] = '/';   /* host-style paths */
    uint32_t c = (stat(p, &st) == 0 && S_ISDIR(st.st_mode)) ? 0xFFE8C040u : 0xFFF8F8F8u;
    StartupInput in = { 1, 0, 0, 0 }; uintptr_t token;
    if (GdipCreateBitmapFromScan0(16, 16, 0, 0x26200A, 0, &bmp) != 0) GdiplusStartup(&token, &in, 0); /* GDI+ not yet started */
    if (!bmp && GdipCreateBitmapFromScan0(16, 16, 0, 0x26200A /* 32bpp ARGB */, 0, &bmp) != 0) return 0;
    for (y = 2; y < 14; y++) for (x = 1; x < 15; x++) GdipBitmapSetPixel(bmp, x, y, (y == 2 || y == 13 || x == 1 || x == 14) ? 0xFF606060u : c);
    psfi->hIcon = bmp; psfi->iIcon = 0;
    return (void *)1;
}

int DestroyIcon(void *hIcon)
{
    return hIcon && GdipDisposeImage(hIcon) == 0;
}
