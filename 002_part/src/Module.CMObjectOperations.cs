/*
 * Supplies the generic construct, copy, assign and compare operations that every typed wrapper
 * reaches through a pointer cast, since all of them keep one GCHandle integer at offset 0. Copying
 * (gcroot's Construct) allocates a fresh handle to the source's target, so the two wrappers are
 * freed independently. Assigning (its Assign) only changes the target of the handle the destination
 * already owns, so the destination must have been constructed first.
 */
using System;
using System.Runtime.InteropServices;

unsafe partial class Module {
    // ++++ CMObject member operation
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMObject* Construct(CMObject* i) {
        GCHandle h;
        h = GCHandle.Alloc(null);
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMObject* Construct(CMObject* i, CMObject* o) {
        Construct((gcroot*)i, (gcroot*)o);
        return i;
    }
    public static CMObject* Assign(CMObject* i, CMObject* r) {
        Assign((gcroot*)i, (gcroot*)r);
        return i;
    }
    /// <summary>
    /// Equals runs on i's target, so i must not wrap null; what counts as equal is whatever the
    /// target type's Equals defines.
    /// </summary>
    [System.Runtime.CompilerServices.SpecialName]
    public static int Equal(CMObject* i, CMObject* r) {
        IntPtr q;
        q = new IntPtr(*(int*)r);
        GCHandle g = (GCHandle)q;
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return h.Target.Equals(g.Target) ? 1 : 0;
    }
    /// <summary>
    /// Returns 1 when the handle targets null, such as after default construction, and 0 otherwise.
    /// </summary>
    public static int IsNull(CMObject* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return h.Target == null ? 1 : 0;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static gcroot* Construct(gcroot* i, gcroot* r) {
        IntPtr q;
        q = new IntPtr(*(int*)r);
        GCHandle s = (GCHandle)q;
        GCHandle n;
        n = GCHandle.Alloc(s.Target);
        IntPtr p = (IntPtr)n;
        *(int*)i = p.ToInt32();
        return i;
    }
    public static gcroot* Assign(gcroot* i, gcroot* r) {
        IntPtr q;
        q = new IntPtr(*(int*)r);
        GCHandle s = (GCHandle)q;
        System.Object o = s.Target;
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle n = (GCHandle)p;
        n.Target = o;
        return i;
    }
    // ~~~~ CMObject member operation
}
