/* Stand-in for the Windows DLL entries that the scanner window declares and Mono lacks:
 * kernel32's GlobalLock and GlobalFree, and GDI+'s GdipCreateBitmapFromGdiDib, which libgdiplus
 * does not have. Global memory here is plain malloc'd memory (Marshal.AllocHGlobal on Mono).
 * GdipSaveImageToFile goes through here too: Mono hands a VB Declare's String over as UTF-8,
 * where GDI+ takes UTF-16. Routed by the dllmap in ValraVia.dll.config. */
#include <stdint.h>
#include <stdlib.h>
#include <string.h>

/* from libgdiplus */
int GdipCreateBitmapFromScan0(int width, int height, int stride, int format, void *scan0, void **bitmap);
int GdipCloneImage(void *image, void **clone);
int GdipDisposeImage(void *image);
int GdipSaveImageToFile(void *image, const unsigned short *filename, const void *clsid, const void *params);
/* from GLib */
unsigned short *g_utf8_to_utf16(const char *str, long len, long *read, long *written, void **error);
void g_free(void *mem);

#define PixelFormat32bppRGB 0x00022009
#define NotImplemented 6

typedef struct {
    uint32_t biSize;
    int32_t biWidth, biHeight;
    uint16_t biPlanes, biBitCount;
    uint32_t biCompression, biSizeImage;
    int32_t biXPelsPerMeter, biYPelsPerMeter;
    uint32_t biClrUsed, biClrImportant;
} BITMAPINFOHEADER;

void *GlobalLock(void *handle) { return handle; }

void *GlobalFree(void *handle) { free(handle); return NULL; }

/* A bitmap of its own from an uncompressed 24- or 32-bit DIB, whose rows run from the bottom up. */
int GdipCreateBitmapFromGdiDib(const BITMAPINFOHEADER *info, const unsigned char *bits, void **bitmap)
{
    int width = info->biWidth, height = info->biHeight, pixel = info->biBitCount / 8, status, x, y;
    int stride = ((width * info->biBitCount + 31) / 32) * 4;
    unsigned char *rows, *to;
    const unsigned char *from;
    void *view;

    if (info->biCompression != 0 || (pixel != 3 && pixel != 4) || height <= 0)
        return NotImplemented;
    /* libgdiplus keeps pixels as 32-bit BGRX, top row first */
    rows = malloc((size_t)width * 4 * height);
    for (y = 0; y < height; y++) {
        from = bits + (size_t)(height - 1 - y) * stride;
        to = rows + (size_t)y * width * 4;
        for (x = 0; x < width; x++, from += pixel, to += 4) {
            memcpy(to, from, 3);
            to[3] = 0xFF;
        }
    }
    status = GdipCreateBitmapFromScan0(width, height, width * 4, PixelFormat32bppRGB, rows, &view);
    if (status == 0) {
        status = GdipCloneImage(view, bitmap);
        GdipDisposeImage(view);
    }
    free(rows);
    return status;
}

int GdipSaveImageToFileUtf8(void *image, const char *filename, const void *clsid, const void *params)
{
    unsigned short *wide = g_utf8_to_utf16(filename, -1, NULL, NULL, NULL);
    int status = GdipSaveImageToFile(image, wide, clsid, params);

    g_free(wide);
    return status;
}
