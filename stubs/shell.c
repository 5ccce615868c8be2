/* Stand-in for the Windows shell calls the program makes (Shell32.dll, user32.dll), for Mono on Linux.
 * Built as libShell32.so and libuser32.so by the Makefile beside it.
 * Under Mono an icon handle is a libgdiplus image, so the icons handed out are blank 16x16 bitmaps;
 * the shell's icon art and its Properties sheet are not rebuilt. */
#include <stdio.h>
#include <string.h>
#include <unistd.h>

int GdipCreateBitmapFromScan0(int width, int height, int stride, int format, void *scan0, void **bitmap);
int GdipDisposeImage(void *image);

#define PixelFormat32bppARGB 0x26200A

typedef struct {
    void *hIcon;
    int iIcon;
    unsigned int dwAttributes;
    char szDisplayName[256];
    char szTypeName[80];
} SHFILEINFO;

typedef struct {
    unsigned int cbSize, fMask;
    void *hwnd;
    const char *lpVerb, *lpFile, *lpParameters, *lpDirectory;
    int nShow;
    void *hInstApp, *lpIDList;
    const char *lpClass;
    void *hkeyClass;
    unsigned int dwHotKey;
    void *hIcon, *hProcess;
} SHELLEXECUTEINFO;

/* Hands out a blank small icon for a path that exists, and fails (0, no icon) for one that doesn't. */
void *SHGetFileInfo(const char *path, unsigned int attributes, SHFILEINFO *info, int size, unsigned int flags)
{
    info->hIcon = NULL;
    if (access(path, F_OK) != 0)
        return NULL;
    GdipCreateBitmapFromScan0(16, 16, 0, PixelFormat32bppARGB, NULL, &info->hIcon);
    return info->hIcon;
}

int DestroyIcon(void *icon)
{
    return GdipDisposeImage(icon) == 0;
}

/* The "properties" verb succeeds for a file that exists, and names it on stderr. */
int ShellExecuteEx(SHELLEXECUTEINFO *info)
{
    if (info->lpVerb == NULL || strcmp(info->lpVerb, "properties") != 0 || info->lpFile == NULL)
        return 0;
    fprintf(stderr, "ShellExecuteEx: %s %s\n", info->lpVerb, info->lpFile);
    return access(info->lpFile, F_OK) == 0;
}
