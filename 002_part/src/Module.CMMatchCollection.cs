/*
 * Wraps a MatchCollection, the successive matches of one pattern over an input, in the shared
 * one-handle layout and reports its size and flags. Lifetime works as in the other wrappers: ej
 * allocates a handle, its copy form allocates a second handle to the same collection, ek retargets
 * in place, and en frees the handle and zeroes the slot.
 */
using System;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;

unsafe partial class Module {
    // ++++ CMMatchCollection
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMMatchCollection* ej(CMMatchCollection* i) {
        cc((CMObject*)i);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMMatchCollection* ej(CMMatchCollection* i, CMMatchCollection* o) {
        cc((CMObject*)i, (CMObject*)o);
        return i;
    }
    public static unsafe CMMatchCollection* ek(CMMatchCollection* i, CMMatchCollection* o) {
        cr((CMObject*)i, (CMObject*)o);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMMatchCollection* ej(CMMatchCollection* i, System.Text.RegularExpressions.MatchCollection o) {
        GCHandle h;
        h = GCHandle.Alloc((object)o);
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    public static System.Text.RegularExpressions.MatchCollection el(CMMatchCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.MatchCollection)h.Target;
    }
    public static System.Text.RegularExpressions.MatchCollection em(CMMatchCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.MatchCollection)h.Target;
    }
    public static unsafe CMMatchCollection* ek(CMMatchCollection* i, System.Text.RegularExpressions.MatchCollection o) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        h.Target = o;
        return i;
    }
    public static void en(CMMatchCollection* i) {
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
    public static unsafe int fm(CMMatchCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.MatchCollection)h.Target).Count;
    }
    /// <summary>
    /// Like fo below, this returns the flag as int 1 or 0.
    /// </summary>
    public static unsafe int fn(CMMatchCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.MatchCollection)h.Target).IsReadOnly ? 1 : 0;
    }
    public static unsafe int fo(CMMatchCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.MatchCollection)h.Target).IsSynchronized ? 1 : 0;
    }
    // ~~~~ CMMatchCollection
}
