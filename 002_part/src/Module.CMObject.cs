/*
 * Keeps a managed object alive for native code by storing a GCHandle, as a 32-bit integer, in the
 * wrapper's first four bytes. Readers turn that integer back into the handle to reach the target,
 * and Destroy frees the handle and zeroes the slot.
 */
using System;
using System.Runtime.InteropServices;

unsafe partial class Module {
    // ++++ CMObject
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMObject* Construct(CMObject* i, System.Object o) {
        GCHandle h;
        h = GCHandle.Alloc(o);
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    public static System.Object Get(CMObject* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return h.Target;
    }
    public static System.Object Target(CMObject* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return h.Target;
    }
    /// <summary>
    /// Returns 1 when Equal finds the two targets unequal and 0 when they are equal.
    /// </summary>
    public static int NotEqual(CMObject* i, CMObject* r) {
        return Equal(i, r) == 0 ? 1 : 0;
    }
    public static void Destroy(CMObject* i) {
        GCHandle h;
        IntPtr p;
        p = new IntPtr(*(int*)i);
        h = (GCHandle)p;
        h.Free();
        *(int*)i = 0;
    }
    // ~~~~ CMObject
}
