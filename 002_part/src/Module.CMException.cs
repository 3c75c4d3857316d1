/*
 * Wraps a System.Exception for native code in the same single-handle layout as the other wrappers.
 * The no-argument constructor allocates a handle to null so that Assign can later retarget it in
 * place. Copy construction gets a second handle to the same exception through gcroot's Construct,
 * while assignment reuses the existing handle through its Assign. Every constructed wrapper owns
 * exactly one handle, and Destroy releases it.
 */
using System;
using System.Runtime.InteropServices;

unsafe partial class Module {
    // ++++ CMException
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMException* Construct(CMException* i) {
        // A handle is allocated even for null, so assignment never needs to allocate one.
        GCHandle h;
        h = GCHandle.Alloc(null);
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMException* Construct(CMException* i, CMException* r) {
        Construct((gcroot*)i, (gcroot*)r);
        return i;
    }
    public static CMException* Assign(CMException* i, CMException* r) {
        Assign((gcroot*)i, (gcroot*)r);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMException* Construct(CMException* i, System.Exception o) {
        GCHandle h;
        h = GCHandle.Alloc(o);
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    public static System.Exception Get(CMException* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Exception)h.Target;
    }
    public static System.Exception Target(CMException* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Exception)h.Target;
    }
    /// <summary>
    /// Only changes what the wrapper's existing handle points to; no handle is allocated or freed
    /// here.
    /// </summary>
    public static CMException* Assign(CMException* i, System.Exception o) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        h.Target = o;
        return i;
    }
    public static void Destroy(CMException* i) {
        GCHandle h;
        IntPtr p;
        p = new IntPtr(*(int*)i);
        h = (GCHandle)p;
        h.Free();
        *(int*)i = 0;
    }
    // ~~~~ CMException
}
