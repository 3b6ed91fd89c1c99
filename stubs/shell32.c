/*
 * Stand-in for Windows' shell32.dll, which can't be had here: only ExtractAssociatedIcon,
 * the one call Form1.vb makes. Built as libshell32.so beside the .exe, where Mono looks
 * for "shell32.dll". It returns a blank 32x32 icon made with libgdiplus, whose HICON is
 * what Mono's Icon.FromHandle reads; the file's own icon is not looked up.
 */
#include <stddef.h>

#define PixelFormat32bppARGB 0x0026200A

int GdipCreateBitmapFromScan0(int width, int height, int stride, int format, unsigned char *scan0, void **bitmap);
int GdipCreateHICONFromBitmap(void *bitmap, void **hicon);
int GdipDisposeImage(void *image);

void *ExtractAssociatedIcon(void *hInst, const char *lpIconPath, int *lpiIcon)
{
    void *bitmap = NULL;
    void *hicon = NULL;

    if (GdipCreateBitmapFromScan0(32, 32, 0, PixelFormat32bppARGB, NULL, &bitmap) != 0)
        return NULL;
    GdipCreateHICONFromBitmap(bitmap, &hicon);
    GdipDisposeImage(bitmap);
    return hicon;
}
