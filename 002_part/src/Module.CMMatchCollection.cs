/*
 * Wraps a MatchCollection, the successive matches of one pattern over an input, in the shared
 * one-handle layout and reports its size and flags. Lifetime works as in the other wrappers:
 * Construct allocates a handle, its copy form allocates a second handle to the same collection,
 * Assign retargets in place, and Destroy frees the handle and zeroes the slot.
 */
using System;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;

unsafe partial class Module {
    // ++++ CMMatchCollection
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMMatchCollection* Construct(CMMatchCollection* i) {
        Construct((CMObject*)i);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMMatchCollection* Construct(CMMatchCollection* i, CMMatchCollection* o) {
        Construct((CMObject*)i, (CMObject*)o);
        return i;
    }
    public static unsafe CMMatchCollection* Assign(CMMatchCollection* i, CMMatchCollection* o) {
        Assign((CMObject*)i, (CMObject*)o);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMMatchCollection* Construct(CMMatchCollection* i, System.Text.RegularExpressions.MatchCollection o) {
        GCHandle h;
        h = GCHandle.Alloc(o);
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    public static System.Text.RegularExpressions.MatchCollection Get(CMMatchCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.MatchCollection)h.Target;
    }
    public static System.Text.RegularExpressions.MatchCollection Target(CMMatchCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.MatchCollection)h.Target;
    }
    public static unsafe CMMatchCollection* Assign(CMMatchCollection* i, System.Text.RegularExpressions.MatchCollection o) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        h.Target = o;
        return i;
    }
    public static void Destroy(CMMatchCollection* i) {
        GCHandle h;
        IntPtr p;
        p = new IntPtr(*(int*)i);
        h = (GCHandle)p;
        h.Free();
        *(int*)i = 0;
    }
    /// <summary>
    /// MatchCollection fills itself lazily, so reading Count runs the search to the end of the
    /// input the first time. For \d+ over a1b22c333 it returns 3.
    /// </summary>
    public static unsafe int Count(CMMatchCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.MatchCollection)h.Target).Count;
    }
    /// <summary>
    /// Like IsSynchronized below, this returns the flag as int 1 or 0.
    /// </summary>
    public static unsafe int IsReadOnly(CMMatchCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.MatchCollection)h.Target).IsReadOnly ? 1 : 0;
    }
    public static unsafe int IsSynchronized(CMMatchCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.MatchCollection)h.Target).IsSynchronized ? 1 : 0;
    }
    // ~~~~ CMMatchCollection
}
