/*
 * Stand-in for the few functions of Windows' user32.dll that the program calls, built as
 * libuser32.so so that Mono finds it for `Lib "user32"` / `"user32.dll"`. Under Mono there is
 * no Win32 window behind a control, so:
 * - SendMessage / SendMessageA: the messages 031's TreeViewStateImages and 012's list views send,
 *   answered as a TreeView / ListView with no state images: TVM_SETIMAGELIST and
 *   LVM_SETIMAGELIST return the previous list (none), TVM_SETITEM succeeds, TVM_GETITEM reports a
 *   state with no state-image bits, and TVM_HITTEST asks the control itself (Mono's managed
 *   TreeView.HitTest, whose locations are the TVHT_ flags) for the item under the point and
 *   returns its handle, 0 when the point is on no item. Other messages return 0.
 * - DestroyIcon (012): no icons are handed out (see shell32.c); fails for NULL as Windows does.
 * - GetAsyncKeyState (006, 019 key filters): the desktop's keyboard is not read; every key is
 *   reported held, so a key leaves the filters' lists with its own key-up message.
 */
#include <dlfcn.h>
#include <stdint.h>
#include <stddef.h>

#define TV_FIRST 0x1100
#define TVM_SETIMAGELIST (TV_FIRST + 9)
#define TVM_GETITEM (TV_FIRST + 12)
#define TVM_SETITEM (TV_FIRST + 13)
#define TVM_HITTEST (TV_FIRST + 17)
#define TVIF_STATE 0x8
#define LVM_SETIMAGELIST (0x1000 + 3)

typedef struct { int mask; void *hItem; int state, stateMask; } TVITEM_HEAD;
typedef struct { int x, y; unsigned flags; void *hItem; } TVHITTESTINFO;

/* The Mono runtime this library is loaded into, reached through its embedding API. */
static void *(*image_loaded)(const char *name);
static void *(*class_from_name)(void *image, const char *space, const char *name);
static void *(*method_from_name)(void *klass, const char *name, int params);
static void *(*runtime_invoke)(void *method, void *target, void **args, void **exc);
static void *(*object_unbox)(void *boxed);
static void *(*enter_gc_unsafe)(void **stack);
static void (*exit_gc_unsafe)(void *cookie, void **stack);

static int mono_api(void)
{
    if (!runtime_invoke) {
        *(void **)&image_loaded = dlsym(RTLD_DEFAULT, "mono_image_loaded");
        *(void **)&class_from_name = dlsym(RTLD_DEFAULT, "mono_class_from_name");
        *(void **)&method_from_name = dlsym(RTLD_DEFAULT, "mono_class_get_method_from_name");
        *(void **)&object_unbox = dlsym(RTLD_DEFAULT, "mono_object_unbox");
        *(void **)&enter_gc_unsafe = dlsym(RTLD_DEFAULT, "mono_threads_enter_gc_unsafe_region");
        *(void **)&exit_gc_unsafe = dlsym(RTLD_DEFAULT, "mono_threads_exit_gc_unsafe_region");
        *(void **)&runtime_invoke = dlsym(RTLD_DEFAULT, "mono_runtime_invoke");
    }
    return image_loaded && class_from_name && method_from_name && object_unbox && runtime_invoke;
}

static void *swf_method(const char *klass, const char *name, int params)
{
    void *image = image_loaded("System.Windows.Forms");
    void *k = image ? class_from_name(image, "System.Windows.Forms", klass) : NULL;
    return k ? method_from_name(k, name, params) : NULL;
}

static void *call(void *method, void *target, void **args)
{
    void *exc = NULL, *r;
    if (!method) return NULL;
    r = runtime_invoke(method, target, args, &exc);
    return exc ? NULL : r;
}

/* TVM_HITTEST: Control.FromHandle(hwnd).HitTest(x, y) gives the node and where on it. */
static intptr_t tree_hit_test(void *hwnd, TVHITTESTINFO *info)
{
    void *stack = NULL, *cookie = NULL, *tree, *hit, *node, *loc, *h;
    void *args[2];
    intptr_t item = 0;

    info->flags = 1; /* TVHT_NOWHERE */
    info->hItem = NULL;
    if (!mono_api()) return 0;
    if (enter_gc_unsafe) cookie = enter_gc_unsafe(&stack);
    args[0] = &hwnd;
    tree = call(swf_method("Control", "FromHandle", 1), NULL, args);
    args[0] = &info->x;
    args[1] = &info->y;
    hit = tree ? call(swf_method("TreeView", "HitTest", 2), tree, args) : NULL;
    if (hit) {
        loc = call(swf_method("TreeViewHitTestInfo", "get_Location", 0), hit, NULL);
        node = call(swf_method("TreeViewHitTestInfo", "get_Node", 0), hit, NULL);
        h = node ? call(swf_method("TreeNode", "get_Handle", 0), node, NULL) : NULL;
        if (loc) info->flags = *(int *)object_unbox(loc);
        if (h) item = *(intptr_t *)object_unbox(h);
        info->hItem = (void *)item;
    }
    if (exit_gc_unsafe) exit_gc_unsafe(cookie, &stack);
    return item;
}

intptr_t SendMessageA(void *hwnd, int msg, intptr_t wParam, void *lParam)
{
    (void)wParam;
    switch (msg) {
    case TVM_SETITEM:
        return 1;
    case TVM_GETITEM:
        if (((TVITEM_HEAD *)lParam)->mask & TVIF_STATE) ((TVITEM_HEAD *)lParam)->state = 0;
        return 1;
    case TVM_HITTEST:
        return tree_hit_test(hwnd, (TVHITTESTINFO *)lParam);
    case TVM_SETIMAGELIST:
    case LVM_SETIMAGELIST:
    default:
        return 0;
    }
}

intptr_t SendMessage(void *hwnd, int msg, intptr_t wParam, void *lParam)
{
    return SendMessageA(hwnd, msg, wParam, lParam);
}

int DestroyIcon(void *icon)
{
    return icon != NULL;
}

short GetAsyncKeyState(int key)
{
    (void)key;
    return (short)0x8000;
}
