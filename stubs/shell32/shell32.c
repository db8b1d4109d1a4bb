/* Stand-in for the Windows shell32 DLL: only SHGetFileInfo, which hands back the handle of one blank 16x16 icon (made with libgdiplus) for every file. */
#include <stdint.h>

/* SHFILEINFO as Mono marshals the project's structure: sequential, ByValTStr strings as 8-bit chars. */
typedef struct {
    void *hIcon;
    int32_t iIcon;
    int32_t dwAttributes;
    char szDisplayName[260];
    char szTypeName[80];
} SHFILEINFO;

#define SHGFI_ICON 0x100

typedef struct { uint32_t GdiplusVersion; void *DebugEventCallback; int32_t SuppressBackgroundThread; int32_t SuppressExternalCodecs; } GdiplusStartupInput;
extern int GdiplusStartup(uintptr_t *token, const GdiplusStartupInput *input, void *output);
extern int GdipCreateBitmapFromScan0(int width, int height, int stride, int format, uint8_t *scan0, void **bitmap);
extern int GdipCreateHICONFromBitmap(void *bitmap, void **hicon);
extern int GdipDisposeImage(void *image);

#define PixelFormat32bppARGB 0x26200A
#define GdiplusNotInitialized 18

static void *blank_icon;

static void *BlankIcon(void)
{
    void *bmp = 0;
    if (!blank_icon) {
        if (GdipCreateBitmapFromScan0(16, 16, 0, PixelFormat32bppARGB, 0, &bmp) == GdiplusNotInitialized) {
            GdiplusStartupInput input = { 1, 0, 0, 0 };
            uintptr_t token;
            GdiplusStartup(&token, &input, 0);
            GdipCreateBitmapFromScan0(16, 16, 0, PixelFormat32bppARGB, 0, &bmp);
        }
        if (bmp) {
            GdipCreateHICONFromBitmap(bmp, &blank_icon);
            GdipDisposeImage(bmp);
        }
    }
    return blank_icon;
}

intptr_t SHGetFileInfo(const char *pszPath, int32_t dwFileAttributes, SHFILEINFO *psfi, int32_t cbFileInfo, int32_t uFlags)
{
    (void)pszPath; (void)dwFileAttributes; (void)cbFileInfo;
    if (!psfi || !(uFlags & SHGFI_ICON)) return 0;
    psfi->hIcon = BlankIcon();
    psfi->iIcon = 0;
    return psfi->hIcon != 0;
}
