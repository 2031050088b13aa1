/*
 * Stand-in for SHGetFileInfo of Windows' shell32.dll, built as libshell32.so so that Mono finds
 * it for 012's `Lib "shell32"`. There are no system file icons here: the call fills no icon
 * (hIcon NULL, index 0, empty names) and, asked for the system image list (SHGFI_SYSICONINDEX),
 * returns the handle of an empty list; otherwise it returns 1 (success).
 */
#include <string.h>

#define SHGFI_ICON 0x100
#define SHGFI_SYSICONINDEX 0x4000

static int system_image_list; /* the (empty) system image list; only its address is used */

void *SHGetFileInfo(const void *path, unsigned attributes, void *info, unsigned size, unsigned flags)
{
    (void)path;
    (void)attributes;
    if (info && size) memset(info, 0, size);
    if (flags & SHGFI_SYSICONINDEX) return &system_image_list;
    return (void *)1;
}
