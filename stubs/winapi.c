/* Stand-in for the two Windows DLL functions that Form1 calls (shell32 ExtractAssociatedIcon,
   SHLWAPI StrFormatByteSize64A). Mapped from src/App.config with <dllmap>; see README. */
#include <stdio.h>
#include <stdint.h>

int GdipCreateBitmapFromScan0(int width, int height, int stride, int format, void *scan0, void **bitmap);
int GdipCreateHICONFromBitmap(void *bitmap, void **hicon);
int GdipDisposeImage(void *image);

/* No shell associations here: every item gets a blank 16x16 icon made with libgdiplus. */
void *ExtractAssociatedIcon(void *hinst, const char *path, int *index)
{
    void *bitmap = NULL, *hicon = NULL;
    GdipCreateBitmapFromScan0(16, 16, 0, 0x26200A /* 32bpp ARGB */, NULL, &bitmap);
    GdipCreateHICONFromBitmap(bitmap, &hicon);
    GdipDisposeImage(bitmap);
    return hicon;
}

/* Writes the size in readable units, three significant digits: "532 bytes", "1.50 KB", "12.3 MB". */
char *StrFormatByteSize64A(int64_t size, char *buf, unsigned int bufsize)
{
    static const char *units[] = { "KB", "MB", "GB", "TB", "PB", "EB" };
    double value = (double)size;
    int unit = -1;
    if (size < 1024) {
        snprintf(buf, bufsize, "%lld bytes", (long long)size);
        return buf;
    }
    while (value >= 1024 && unit < 5) {
        value /= 1024;
        unit++;
    }
    snprintf(buf, bufsize, value < 10 ? "%.2f %s" : value < 100 ? "%.1f %s" : "%.0f %s", value, units[unit]);
    return buf;
}
