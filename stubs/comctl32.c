/*
 * Stand-in for comctl32's LBItemFromPt, a Windows DLL that cannot be had here. Mono loads this
 * library as libcomctl32.so; it asks Windows Forms itself, through Mono's embedding API, which
 * item of the list box lies under a screen point: Control.FromHandle, PointToClient, then
 * ListBox.IndexFromPoint. Not linked to libmono: the symbols come from the running mono.
 */
#include <stdint.h>
#include <mono/metadata/appdomain.h>
#include <mono/metadata/assembly.h>
#include <mono/metadata/class.h>
#include <mono/metadata/object.h>

typedef struct { int32_t x, y; } Point;

int LBItemFromPt(int hLB, int x, int y, int bAutoScroll)
{
    MonoImage *swf = mono_image_loaded("System.Windows.Forms");
    MonoClass *control = mono_class_from_name(swf, "System.Windows.Forms", "Control");
    MonoClass *listbox = mono_class_from_name(swf, "System.Windows.Forms", "ListBox");
    intptr_t handle = hLB;
    void *args[2] = { &handle };
    MonoObject *lb = mono_runtime_invoke(mono_class_get_method_from_name(control, "FromHandle", 1), NULL, args, NULL);
    if (lb == NULL)
        return -1;

    Point screen = { x, y };
    args[0] = &screen;
    MonoObject *boxed = mono_runtime_invoke(mono_class_get_method_from_name(control, "PointToClient", 1), lb, args, NULL);
    Point client = *(Point *)mono_object_unbox(boxed);

    args[0] = &client.x;
    args[1] = &client.y;
    MonoObject *index = mono_runtime_invoke(mono_class_get_method_from_name(listbox, "IndexFromPoint", 2), lb, args, NULL);
    return *(int32_t *)mono_object_unbox(index);
}
