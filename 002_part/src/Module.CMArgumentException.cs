/*
 * Wraps a System.ArgumentException in the same single-handle layout as CMException. It follows the
 * same lifetime rules: the default constructor allocates a handle to null, copying allocates a
 * second handle through db, assignment retargets in place through dc, and freeing zeroes the slot.
 * The readers cast the stored target back to ArgumentException.
 */
using System;
using System.Runtime.InteropServices;

unsafe partial class Module {
    // ++++ CMArgumentException
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMArgumentException* cm(CMArgumentException* i) {
        GCHandle h;
        h = GCHandle.Alloc(null);
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMArgumentException* cm(CMArgumentException* i, CMArgumentException* r) {
        db((gcroot*)i, (gcroot*)r);
        return i;
    }
    public static CMArgumentException* cn(CMArgumentException* i, CMArgumentException* r) {
        dc((gcroot*)i, (gcroot*)r);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMArgumentException* cm(CMArgumentException* i, System.ArgumentException o) {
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
    public static System.ArgumentException co(CMArgumentException* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.ArgumentException)h.Target;
    }
    public static System.ArgumentException cp(CMArgumentException* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.ArgumentException)h.Target;
    }
    public static CMArgumentException* cn(CMArgumentException* i, System.ArgumentException o) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        h.Target = o;
        return i;
    }
    /// <summary>
    /// Frees through cl, because both wrappers keep only the handle integer at offset 0.
    /// </summary>
    public static void cq(CMArgumentException* i) {
        cl((CMException*)i);
    }
    // ~~~~ CMArgumentException
}
