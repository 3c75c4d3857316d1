/*
 * Wraps a System.ArgumentException in the same single-handle layout as CMException. It follows the
 * same lifetime rules: the default constructor allocates a handle to null, copying allocates a
 * second handle through gcroot's Construct, assignment retargets in place through its Assign, and
 * freeing zeroes the slot.
 * The readers cast the stored target back to ArgumentException.
 */
using System;
using System.Runtime.InteropServices;

unsafe partial class Module {
    // ++++ CMArgumentException
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMArgumentException* Construct(CMArgumentException* i) {
        GCHandle h;
        h = GCHandle.Alloc(null);
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMArgumentException* Construct(CMArgumentException* i, CMArgumentException* r) {
        Construct((gcroot*)i, (gcroot*)r);
        return i;
    }
    public static CMArgumentException* Assign(CMArgumentException* i, CMArgumentException* r) {
        Assign((gcroot*)i, (gcroot*)r);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMArgumentException* Construct(CMArgumentException* i, System.ArgumentException o) {
        GCHandle h;
        h = GCHandle.Alloc(o);
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    /// <summary>
    /// A cast of a null target succeeds and yields null, so a default-constructed wrapper reads
    /// back as null.
    /// </summary>
    public static System.ArgumentException Get(CMArgumentException* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.ArgumentException)h.Target;
    }
    public static System.ArgumentException Target(CMArgumentException* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.ArgumentException)h.Target;
    }
    public static CMArgumentException* Assign(CMArgumentException* i, System.ArgumentException o) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        h.Target = o;
        return i;
    }
    /// <summary>
    /// Frees through Destroy, because both wrappers keep only the handle integer at offset 0.
    /// </summary>
    public static void Destroy(CMArgumentException* i) {
        Destroy((CMException*)i);
    }
    // ~~~~ CMArgumentException
}
