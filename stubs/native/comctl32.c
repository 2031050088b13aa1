/*
 * Stand-in for ImageList_ReplaceIcon of Windows' comctl32.dll, built as libcomctl32.so so that
 * Mono finds it for 012's `Lib "comctl32"`. The image lists here hold no images and shell32's
 * stand-in hands out no icons, so adding or replacing fails as Windows does for a NULL icon: -1.
 */
int ImageList_ReplaceIcon(void *list, int index, void *icon)
{
    (void)list;
    (void)index;
    (void)icon;
    return -1;
}
