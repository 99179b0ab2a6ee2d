/* Stands in for avicap32.dll, the Video for Windows capture library, and the camera behind it.
 * Built by DorreTra.vbproj into libavicap32.so beside DorreTra.exe, where Mono finds it for
 * "avicap32.dll". It reports one capture driver and makes capture "windows" (handles only).
 * On WM_CAP_EDIT_COPY a frame is drawn by CapFrame.dll (beside this library) through Mono's
 * embedding API and put on the clipboard, as a camera would copy its current frame. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdio.h>
#include <string.h>
#include <mono/jit/jit.h>
#include <mono/metadata/assembly.h>
#include <mono/metadata/class.h>
#include <mono/metadata/object.h>

#define WM_CAP_START 0x400
#define WM_CAP_DRIVER_CONNECT (WM_CAP_START + 10)
#define WM_CAP_DRIVER_DISCONNECT (WM_CAP_START + 11)
#define WM_CAP_EDIT_COPY (WM_CAP_START + 30)
#define MAX_WINDOWS 64

static int windows[MAX_WINDOWS];    /* 0 free, 1 open, 2 open and connected to the driver */
static int next_handle = 0x1000;

int capGetDriverDescriptionA(short wDriver, char *lpszName, int cbName, char *lpszVer, int cbVer)
{
    if (wDriver != 0) return 0;
    snprintf(lpszName, cbName, "Stand-in camera (draws the time)");
    snprintf(lpszVer, cbVer, "1.0");
    return 1;
}

int capCreateCaptureWindowA(const char *name, int style, int x, int y, int w, int h, int parent, int id)
{
    for (int i = 0; i < MAX_WINDOWS; i++)
        if (!windows[i]) { windows[i] = 1; return next_handle + i; }
    return 0;
}

static int *window(int hwnd)
{
    int i = hwnd - next_handle;
    return (i >= 0 && i < MAX_WINDOWS && windows[i]) ? &windows[i] : NULL;
}

/* Calls CapFrame.Frame.Copy() in the assembly beside this library (looked up on the first copy). */
static int copy_frame(void)
{
    static MonoMethod *m;
    MonoObject *exc = NULL;
    if (!m) {
        Dl_info info;
        char path[4096], *name;
        if (!dladdr((void *)copy_frame, &info)) return 0;
        snprintf(path, sizeof path, "%s", info.dli_fname);
        name = strrchr(path, '/') ? strrchr(path, '/') + 1 : path;
        snprintf(name, sizeof path - (name - path), "CapFrame.dll");
        MonoAssembly *asm_ = mono_domain_assembly_open(mono_domain_get(), path);
        if (!asm_) return 0;
        MonoClass *cls = mono_class_from_name(mono_assembly_get_image(asm_), "CapFrame", "Frame");
        m = cls ? mono_class_get_method_from_name(cls, "Copy", 0) : NULL;
        if (!m) return 0;
    }
    mono_runtime_invoke(m, NULL, NULL, &exc);
    return exc == NULL;
}

/* Messages sent through user32's SendMessageA to a capture window. */
int cap_window_message(int hwnd, int msg, int wParam, int lParam)
{
    int *w = window(hwnd);
    if (!w) return 0;
    switch (msg) {
    case WM_CAP_DRIVER_CONNECT: if (wParam != 0) return 0; *w = 2; return 1;
    case WM_CAP_DRIVER_DISCONNECT: if (*w != 2) return 0; *w = 1; return 1;
    case WM_CAP_EDIT_COPY: return *w == 2 && copy_frame();
    default: return *w == 2;    /* preview, rate and scale settings */
    }
}

int cap_window_exists(int hwnd)
{
    return window(hwnd) != NULL;
}

int cap_window_destroy(int hwnd)
{
    int *w = window(hwnd);
    if (!w) return 0;
    *w = 0;
    return 1;
}
