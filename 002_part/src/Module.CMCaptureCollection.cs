/*
 * Wraps a CaptureCollection, the captures recorded for one group, in the shared one-handle layout
 * and reports its count and flags. Readers cast the handle's target back to CaptureCollection,
 * which yields null when the handle targets null. Lifetime
 * follows the other wrappers: Construct or copy to own a handle, Assign to retarget it, and call
 * Destroy exactly once to free it and zero the slot.
 */
using System;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;

unsafe partial class Module {
    // ++++ CMCaptureCollection
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMCaptureCollection* Construct(CMCaptureCollection* i) {
        Construct((CMObject*)i);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMCaptureCollection* Construct(CMCaptureCollection* i, CMCaptureCollection* o) {
        Construct((CMObject*)i, (CMObject*)o);
        return i;
    }
    public static unsafe CMCaptureCollection* Assign(CMCaptureCollection* i, CMCaptureCollection* o) {
        Assign((CMObject*)i, (CMObject*)o);
        return i;
    }
    [System.Runtime.CompilerServices.SpecialName]
    public static unsafe CMCaptureCollection* Construct(CMCaptureCollection* i, System.Text.RegularExpressions.CaptureCollection o) {
        GCHandle h;
        h = GCHandle.Alloc(o);
        IntPtr p = (IntPtr)h;
        *(int*)i = p.ToInt32();
        return i;
    }
    public static System.Text.RegularExpressions.CaptureCollection Get(CMCaptureCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.CaptureCollection)h.Target;
    }
    public static System.Text.RegularExpressions.CaptureCollection Target(CMCaptureCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return (System.Text.RegularExpressions.CaptureCollection)h.Target;
    }
    public static unsafe CMCaptureCollection* Assign(CMCaptureCollection* i, System.Text.RegularExpressions.CaptureCollection o) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        h.Target = o;
        return i;
    }
    public static void Destroy(CMCaptureCollection* i) {
        GCHandle h;
        IntPtr p;
        p = new IntPtr(*(int*)i);
        h = (GCHandle)p;
        h.Free();
        *(int*)i = 0;
    }
    /// <summary>
    /// Count is the number of captures the group recorded, so a quantified group such as (a)+
    /// matched against aaa gives 3.
    /// </summary>
    public static unsafe int Count(CMCaptureCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.CaptureCollection)h.Target).Count;
    }
    /// <summary>
    /// These flags come back as int 1 or 0, unlike Success and IsMatch, which marshal a one-byte
    /// bool.
    /// </summary>
    public static unsafe int IsReadOnly(CMCaptureCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.CaptureCollection)h.Target).IsReadOnly ? 1 : 0;
    }
    public static unsafe int IsSynchronized(CMCaptureCollection* i) {
        IntPtr p;
        p = new IntPtr(*(int*)i);
        GCHandle h = (GCHandle)p;
        return ((System.Text.RegularExpressions.CaptureCollection)h.Target).IsSynchronized ? 1 : 0;
    }
    // ~~~~ CMCaptureCollection
}
